''' <summary>
''' Offers OK and Cancel buttons, each closing the dialog with its matching DialogResult, so code
''' that opens it with ShowDialog can branch on which was pressed.
''' </summary>
Public Class DialogMessage10

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The result is set before Close so that a modal caller reads OK rather than the Cancel a
        ' plain close would report.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
