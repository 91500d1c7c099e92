''' <summary>
''' Its OK button closes the dialog, leaving OK as the dialog's result.
''' </summary>
Public Class DialogAide1
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
