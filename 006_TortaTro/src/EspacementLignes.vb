Imports System.Runtime.InteropServices


Public Class EspacementLignes
    Public Const MAX_TAB_STOPS As Integer = 32
    Public Const EM_SETPARAFORMAT As Integer = &H447
    Public Const PFM_LINESPACING As Integer = &H100

    ''' 
    ''' cbSize = The size of the structure, in bytes.
    ''' dwMask = Specifies which other terms of the structure are to be used for this call. This member may consist of one or more members of the PFM_* constants. The most commonly used constants are:
    ''' wNumbering = Used internally to set the PFN_BULLET constant, used for indicating that a paragraph should be displayed as a bulleted item.
    ''' wReserved = Ignored.
    ''' dxStartIndent = The first line indent of the paragraph, in twips.
    ''' dxRightIndent = The right indent of the paragraph edge, in twips. The amount of the indent is relative to the right margin for LTR paragraphs and relative to the left margin for RTL paragraphs.
    ''' dxOffset = The indent for all lines after the first line in the paragraph, in twips.
    ''' wAlignment = Paragraph alignment. This member can be one of three types of alignment:
    ''' cTabCount = Number of valid entries in the rgxTabs array.
    ''' rgxTabs = Absolute tab locations in the paragraph. Each location is an HPOS, a unit in twips, of the tab from the leftmost edge of the text area.
    ''' dySpaceBefore = Number of twips of vertical spacing inserted before the paragraph.
    ''' dySpaceAfter = Number of twips of vertical spacing inserted after the paragraph.
    ''' dyLineSpacing = Line spacing depending on the rule specified in the bLineSpacingRule member. For the LSRULE_SETHEIGHT line spacing rule, this is the spacing, in twips. For all rules except LSRULE_SETHEIGHT, dyLineSpacing specifies the number of lines in spacing.
    ''' sStyle = Paragraph style number. If the paragraph style is a standard style supported by rich edit controls, this member can be one of the following. If sStyle is -1, the paragraph uses whatever style was used to type the previous character.
    ''' bLineSpacingRule = Line spacing rule. This member can be a value from the tomParaLineSpacing enumeration. Values are combined.
    ''' bOutlineLevel = Collapsing and outline level informations.
    ''' wShadingWeight = reserved for future use
    ''' wShadingStyle = reserved for future use
    ''' wNumberingStart = used for legal-type numbering
    ''' wNumberingStyle = used for legal-type numbering
    ''' wNumberingTab = used for legal-type numbering
    ''' wBorderSpace = Specifies the complete span from the left edge of the border, including all border, padding, and space for all four borders. Measured in units of twips
    ''' wBorderWidth = specifies the width of each border. Measured in units of twips.
    ''' wBorders = bits specifying which cell borders to enable. 
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Public Structure PARAFORMAT2
        ''' <summary>
        ''' Field order and widths must match the native layout exactly; sequential marshalling
        ''' copies them in declaration order.
        ''' </summary>
        Public cbSize As Int32
        Public dwMask As UInt32
        Public wNumbering As Int16
        Public wReserved As Int16
        Public dxStartIndent As Int32
        Public dxRightIndent As Int32
        Public dxOffset As Int32
        Public wAlignment As Int16
        Public cTabCount As Int16
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=MAX_TAB_STOPS)> _
        Public rgxTabs() As Int32
        Public dySpaceBefore As Int32
        Public dySpaceAfter As Int32
        Public dyLineSpacing As Int32
        Public sStyle As Int16
        Public bLineSpacingRule As Byte
        Public bOutlineLevel As Byte
        Public wShadingWeight As Int16
        Public wShadingStyle As Int16
        Public wNumberingStart As Int16
        Public wNumberingStyle As Int16
        Public wNumberingTab As Int16
        Public wBorderSpace As Int16
        Public wBorderWidth As Int16
        Public wBorders As Int16
    End Structure

    Private Sub EspacementLignes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' EspacementLigne uses the same twentieths as RTFspacing. Any other value leaves the
        ' designer default, Interligne 1.5, checked.
        Select Case EspacementLigne
            Case 20
                Interligne10.Checked = True
            Case 30
                Interligne15.Checked = True
            Case 40
                Interligne20.Checked = True
            Case 50
                Interligne25.Checked = True
            Case 60
                Interligne30.Checked = True
            Case 80
                Interligne40.Checked = True

        End Select
        ' The box always starts checked, so OK overwrites the stored default unless the user
        ' unchecks it.
        CheckBoxDefaut.Checked = True

    End Sub

    ''' <summary>
    ''' Each branch must use the same value as its case in the Load handler. The spacing is applied
    ''' even when the default is not kept.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles OK_Button.Click
        If Interligne10.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 20
            End If
            RTFspacing(20)
        ElseIf Interligne15.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 30
            End If
            RTFspacing(30)
        ElseIf Interligne20.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 40
            End If
            RTFspacing(40)
        ElseIf Interligne25.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 50
            End If
            RTFspacing(50)
        ElseIf Interligne30.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 60
            End If
            RTFspacing(60)
        ElseIf Interligne40.Checked = True Then
            If CheckBoxDefaut.Checked = True Then
                EspacementLigne = 80
            End If
            RTFspacing(80)
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub RTFspacing(ByVal Value As Integer)
        Dim pf As New PARAFORMAT2
        ' The control uses cbSize to recognise the structure as PARAFORMAT2; Marshal.SizeOf counts
        ' rgxTabs as 32 Int32 values because of SizeConst.
        pf.cbSize = Marshal.SizeOf(pf)
        ' Only the line spacing fields are read, so the other members can stay at zero without
        ' changing indents, tabs or alignment.
        pf.dwMask = PFM_LINESPACING

        ' Rule 5 reads dyLineSpacing in twentieths of a line, so 20 gives single spacing, 30 gives
        ' 1.5 lines, 50 gives 2.5 lines and 80 gives 4 lines, matching the radio labels.
        pf.bLineSpacingRule = 5
        pf.dyLineSpacing = Value
        ' The paragraph format applies only to paragraphs in the current selection, so the whole
        ' text is selected first.
        My.Forms.Editeur.RichTextBox1.SelectAll()
        NativeMethods.SendMessage(My.Forms.Editeur.RichTextBox1.Handle, EM_SETPARAFORMAT, New IntPtr(1), pf)
        ' Clears the selection left by SelectAll and puts the caret at the start.
        My.Forms.Editeur.RichTextBox1.Select(0, 0)
    End Sub

    Friend NotInheritable Class NativeMethods
        Private Sub New()
        End Sub
        <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
        Friend Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As UInt32, ByVal wParam As System.IntPtr, ByRef lParam As EspacementLignes.PARAFORMAT2) As System.IntPtr
        End Function
    End Class

End Class
