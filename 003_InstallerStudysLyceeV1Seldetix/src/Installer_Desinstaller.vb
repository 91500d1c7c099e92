''' <summary>
''' Acts as a launcher form: Button1 shows the InstallerStudysLyceeV1Seldetix default instance
''' modelessly, while Button2 opens DesinstallerStudys modally, blocking this form until that dialog
''' closes.
''' </summary>
Public Class Installer_Desinstaller

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.InstallerStudysLyceeV1Seldetix.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DesinstallerStudys.ShowDialog()
    End Sub
End Class
