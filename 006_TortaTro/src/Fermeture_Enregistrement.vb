''' <summary>
''' Confirms saving on close: OK sets the OK result, triggers the editor's save item through
''' PerformClick, then closes; Cancel only closes.
''' </summary>
Public Class Fermeture_Enregistrement

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = DialogResult.OK
        Editeur.Enregistrer1.PerformClick()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
