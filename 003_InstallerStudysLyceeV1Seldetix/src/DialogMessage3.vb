''' <summary>
''' Clicking OK sets DialogResult to OK before closing, so the caller receives OK.
''' </summary>
Public Class DialogMessage3
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
