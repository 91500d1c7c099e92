''' <summary>
''' Drives find and replace on the RichTextBox1 of Editeur, with the search options read from the
''' dialog's check boxes and RBHaut. The editor's selection is the shared state: each search starts
''' from it, and each hit or replacement moves it. Replace therefore acts on whatever the last Find
''' Next selected.
''' </summary>
Public Class ChercherRemplacerDG
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts from None and ORs in one flag per checked option. For example, case and RBHaut
    ''' checked give MatchCase Or Reverse, and Reverse makes Find return the last match in its
    ''' range.
    ''' </summary>
    Function SetSearchMode() As RichTextBoxFinds
        SetSearchMode = RichTextBoxFinds.None

        If chkCase.Checked Then
            SetSearchMode = SetSearchMode Or RichTextBoxFinds.MatchCase
        End If
        If chkWord.Checked Then
            SetSearchMode = SetSearchMode Or RichTextBoxFinds.WholeWord
        End If
        If RBHaut.Checked Then
            SetSearchMode = SetSearchMode Or RichTextBoxFinds.Reverse
        End If
    End Function
    Private Sub bttnFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnFindNext.Click
        Dim startChar As Integer
        Dim endChar As Integer
        Dim findResult As Integer
        Dim searchMode As RichTextBoxFinds

        searchMode = SetSearchMode()

        ' Upward searches from the text start up to the selection start, and downward from the
        ' selection end to the text end, so the current hit is skipped.
        If RBHaut.Checked Then
            startChar = 0
            endChar = Editeur.RichTextBox1.SelectionStart
        Else
            startChar = Editeur.RichTextBox1.SelectionStart + Editeur.RichTextBox1.SelectionLength
            endChar = Editeur.RichTextBox1.TextLength
        End If
        findResult = Editeur.RichTextBox1.Find(txtSearchWord.Text, startChar, endChar, searchMode)

        ' Find returns -1 when the range holds no match.
        If findResult = -1 Then
            MsgBox("Il n'y a plus de correspondance")
        Else

            Editeur.RichTextBox1.Select(findResult, txtSearchWord.Text.Length)
            ' Keeps the highlight visible while focus stays in this dialog.
            Editeur.RichTextBox1.HideSelection = False
            Editeur.RichTextBox1.ScrollToCaret()
        End If
    End Sub

    Private Sub bttnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnReplace.Click
        ' Overwrites the current selection without checking that it matches the search word.
        Editeur.RichTextBox1.SelectedText = txtSearchReplace.Text
    End Sub

    Private Sub bttnReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnReplaceAll.Click
        Dim startChar As Integer = 0
        Dim findResult As Integer
        Dim endChar As Integer
        Dim searchMode As RichTextBoxFinds

        ' Replace All covers the whole text, so the search begins at the end opposite the direction.
        If RBHaut.Checked Then
            Editeur.RichTextBox1.Select(Editeur.RichTextBox1.TextLength, 0)
        Else
            Editeur.RichTextBox1.Select(0, 0)
        End If

        ' findResult starts at 0, so the loop body runs at least once and stops when Find returns
        ' -1.
        Do Until findResult = -1
            searchMode = SetSearchMode()

            If RBHaut.Checked Then
                startChar = 0
                endChar = Editeur.RichTextBox1.SelectionStart
            Else
                startChar = Editeur.RichTextBox1.SelectionStart + Editeur.RichTextBox1.SelectionLength
                endChar = Editeur.RichTextBox1.TextLength
            End If
            findResult = Editeur.RichTextBox1.Find(txtSearchWord.Text, startChar, endChar, searchMode)

            If findResult <> -1 Then
                Editeur.RichTextBox1.Select(findResult, txtSearchWord.Text.Length)
                Editeur.RichTextBox1.SelectedText = txtSearchReplace.Text
                ' Selecting the inserted text moves the next search range past it. Replacing "a"
                ' with "aa" at index 3 selects 3–5, so the next downward search starts at 5.
                Editeur.RichTextBox1.Select(findResult, txtSearchReplace.Text.Length)

                Editeur.RichTextBox1.ScrollToCaret()
            End If
        Loop
    End Sub
End Class
