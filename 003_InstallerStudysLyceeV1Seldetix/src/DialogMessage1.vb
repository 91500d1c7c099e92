''' <summary>
''' Closes the dialog on OK, reporting DialogResult.OK to whoever showed it.
''' </summary>
Public Class DialogMessage1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
