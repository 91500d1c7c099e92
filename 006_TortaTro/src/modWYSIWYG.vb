' Sets a RichTextBox's target device to the printer of a PrintDocument, so text wraps at the
' printed line width, and clears that setting again. WYSIWYG_RTF builds a device context with
' CreateDC. It computes the printable width in twips and sends both with EM_SETTARGETDEVICE.
' NoWYSIWYG_RTF sends the same message with zeros.
Imports System.Drawing.Printing


Module modWYSIWYG
    '=========================================================================
    '
    ' WYSIWYG_RTF and NoWYSIWYG_RTF action: Change the target device of the
    ' specified rich text box control.
    ' RTF: Name of the rich text box.
    ' pd: Name of the PrintDocument object/control.
    '
    '=========================================================================
    Const WM_USER As Long = &H400
    Const EM_FORMATRANGE As Long = WM_USER + 57
    ''' <summary>
    ''' Rich edit message numbers are offsets from WM_USER.
    ''' </summary>
    Const EM_SETTARGETDEVICE As Long = WM_USER + 72

    Public Function WYSIWYG_RTF(ByRef RTF As RichTextBox, ByRef pd As Drawing.Printing.PrintDocument)
        Dim TWIPS As Integer, m_hDCAttrib As Integer, m_left As Integer
        Dim devmode As IntPtr = pd.DefaultPageSettings.PrinterSettings.GetHdevnames
        Dim strdevmode As String = devmode.ToString
        modWYSIWYG.NativeMethods.GlobalFree(devmode)
        With pd.DefaultPageSettings.PrinterSettings
            m_hDCAttrib = modWYSIWYG.NativeMethods.CreateDC(strdevmode, .PrinterName, 0, 0)
        End With
        With pd.DefaultPageSettings
            ' In landscape the paper height is the line length.
            If .Landscape Then
                ' Page sizes and margins are in hundredths of an inch, and 1440 twips make an
                ' inch, hence 14.4. Example: width 850 minus margins 100+100 gives 650 × 14.4 =
                ' 9360 twips.
                TWIPS = (.PaperSize.Height - (.Margins.Right + .Margins.Left)) * 14.4
            Else
                TWIPS = (.PaperSize.Width - (.Margins.Right + .Margins.Left)) * 14.4
            End If
        End With


        ' wParam carries the device context and lParam the line width in twips.
        m_left = modWYSIWYG.NativeMethods.SendMessage(RTF.Handle, EM_SETTARGETDEVICE, m_hDCAttrib, TWIPS)

        WYSIWYG_RTF = TWIPS

    End Function

    'This removes the printer attributes on the rich textbox control.
    Public Function NoWYSIWYG_RTF(ByRef RTF As RichTextBox)
        Dim m_left As Integer
        ' A null device with zero width makes the control wrap to its window again.
        m_left = modWYSIWYG.NativeMethods.SendMessage(RTF.Handle, EM_SETTARGETDEVICE, 0, 0)
        NoWYSIWYG_RTF = 0
    End Function

    ''' <summary>
    ''' Ansi P/Invoke declarations; the private constructor keeps the class from being instantiated.
    ''' </summary>
    Friend NotInheritable Class NativeMethods
        Friend Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        Friend Declare Ansi Function CreateDC Lib "gdi32" Alias "CreateDCA" (ByVal lpDriverName As String, ByVal lpDeviceName As String, ByVal lpOutput As Integer, ByVal lpInitData As Integer) As Integer
        Friend Declare Function GlobalFree Lib "kernel32" (ByVal hMem As IntPtr) As IntPtr

        Private Sub New()
        End Sub
    End Class
End Module
