''' <summary>
''' Searches Editeur.RichTextBox1 for the typed word, forward or backward from the current
''' selection. Each Find Next click builds flags from the options, searches one side of the
''' selection and selects the match, so the next click continues past it.
''' </summary>
Public Class Chercher

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Flags are combined with Or, so with case and upward checked the result is MatchCase Or
    ''' Reverse, and with nothing checked it is None.
    ''' </summary>
    Public Function SetSearchMode() As RichTextBoxFinds
        Dim MySearchMode As RichTextBoxFinds = RichTextBoxFinds.None
        If chkCase.Checked = True Then
            MySearchMode = MySearchMode Or RichTextBoxFinds.MatchCase
        End If
        If chkWord.Checked = True Then
            MySearchMode = MySearchMode Or RichTextBoxFinds.WholeWord
        End If
        If RBHaut.Checked = True Then
            MySearchMode = MySearchMode Or RichTextBoxFinds.Reverse
        End If
        Return MySearchMode
    End Function

    Private Sub bttnFindNext_Click(sender As System.Object, e As System.EventArgs) Handles bttnFindNext.Click
        Dim MySearchMode As RichTextBoxFinds = SetSearchMode()
        Dim MySearchStartIndex As Integer
        Dim MySearchEndIndex As Integer
        Dim MySearchPos As Integer
        ' Correct the search range for case of a reverse search.
        If RBHaut.Checked = True Then
            ' Reverse makes Find return the match nearest the caret within this range.
            MySearchStartIndex = 0
            MySearchEndIndex = Editeur.RichTextBox1.SelectionStart
        Else
            ' Starting after the selection skips the previous match instead of finding it again.
            MySearchStartIndex = Editeur.RichTextBox1.SelectionStart + Editeur.RichTextBox1.SelectionLength
            MySearchEndIndex = Editeur.RichTextBox1.TextLength
        End If

        'Call the Find() method to search for the
        'word in the RichTextBox.
        MySearchPos = Editeur.RichTextBox1.Find(txtSearchWord.Text, MySearchStartIndex, MySearchEndIndex, MySearchMode)
        ' Find returns -1 when the range holds no match.
        If MySearchPos = -1 Then
            MsgBox("Il n'y a plus de correspondance")
        Else
            'Select the word that matches the search word.
            'The SelectionStart property is assigned the MySearchPos value.
            Editeur.RichTextBox1.Select(MySearchPos, txtSearchWord.Text.Length)
            ' Keeps the highlight visible while focus stays on this dialog.
            Editeur.RichTextBox1.HideSelection = False
            Editeur.RichTextBox1.ScrollToCaret()
        End If
    End Sub
End Class
