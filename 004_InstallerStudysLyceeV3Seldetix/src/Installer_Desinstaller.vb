''' <summary>
''' Two button handlers open the install and uninstall forms.
''' </summary>
Public Class Installer_Desinstaller

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Forms.InstallerStudysV3Seldetix.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Modal, unlike Show above, so this form stays blocked until the dialog closes.
        DesinstallerStudys.ShowDialog()
    End Sub
End Class
