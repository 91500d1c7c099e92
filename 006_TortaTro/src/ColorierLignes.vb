Imports System.Runtime.InteropServices

''' <summary>
''' Colours the lines of a RichTextBox in repeating patterns by selecting each line's text in turn
''' and setting the selection colour. Both public routines get the line count and each line's length
''' from the control through Win32 messages sent with SendMessage. They take each line's starting
''' index from GetFirstCharIndexFromLine. ColorierLigne2 alternates two colours, while
''' ColorierLigne3 cycles through three.
''' </summary>
Module ColorierLignes
    ''' <summary>
    ''' EM_GETLINECOUNT returns at least 1, even for empty text.
    ''' </summary>
    Private Const EM_GETLINECOUNT As Integer = 186
    Private Const EM_LINELENGTH As Integer = 193
    Private Const EM_LINEINDEX As Long = 187

    Public Sub ColorierLigne2(ByRef surface As RichTextBox)   'lignes alternées

        Dim indice As Integer
        Dim ligne As Integer
        Dim longueur As Integer
        Dim lines As Integer

        lines = NombreDeLignes(surface)
        ' Because the count is at least 1, an empty box still gets one pass, which selects zero
        ' characters at index 0.
        For ligne = 0 To lines - 1
            indice = surface.GetFirstCharIndexFromLine(ligne)
            ' EM_LINELENGTH gives the length of the line holding this index, without its break, so
            ' breaks keep their colour.
            longueur = LongueurDeLigne(indice, surface)
            surface.Select(indice, longueur)
            ' Even lines (0, 2, 4…) take Ligne1Defaut and odd lines take Ligne2Defaut.
            If ligne Mod 2 = 0 Then
                'couleur
                surface.SelectionColor = Ligne1Defaut
            Else
                'couleur
                surface.SelectionColor = Ligne2Defaut
            End If

        Next

    End Sub

    Public Sub ColorierLigne3(ByRef surface As RichTextBox)   'lignes par vingtine

        Dim indice As Integer
        Dim ligne As Integer
        Dim longueur As Integer
        Dim lines As Integer
        Dim indexcouleur As Integer

        lines = NombreDeLignes(surface)
        indexcouleur = 0
        For ligne = 0 To lines - 1
            indice = surface.GetFirstCharIndexFromLine(ligne)
            longueur = LongueurDeLigne(indice, surface)
            surface.Select(indice, longueur)
            'couleur
            Select Case indexcouleur
                Case 0
                    surface.SelectionColor = Ligne1Defaut
                Case 1
                    surface.SelectionColor = Ligne2Defaut
                Case 2
                    surface.SelectionColor = Ligne3Defaut
            End Select
            indexcouleur = indexcouleur + 1
            If indexcouleur = 3 Then indexcouleur = 0
        Next

    End Sub

    Private Function NombreDeLignes(ByRef surface As RichTextBox) As Integer

        Dim lineCount As Integer = CType(NativeMethods.SendMessage(surface.Handle, EM_GETLINECOUNT, New IntPtr(0), New IntPtr(0)), Integer)
        Return lineCount

    End Function

    Private Function LongueurDeLigne(ByVal index As Integer, ByRef surface As RichTextBox) As Integer

        ' The character index is passed as wParam, and the message answers with the length of the
        ' line that contains that character.
        Dim lineLength As Integer = CType(NativeMethods.SendMessage(surface.Handle, EM_LINELENGTH, New IntPtr(index), New IntPtr(0)), Integer)
        Return lineLength

    End Function

    ' native methods
    Friend NotInheritable Class NativeMethods

        ''' <summary>
        ''' The private constructor keeps the class from being instantiated, so it only hosts the
        ''' shared import.
        ''' </summary>
        Private Sub New()
        End Sub

        <DllImport("user32.dll", EntryPoint:="SendMessage")> _
        Friend Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        End Function
    End Class
End Module
