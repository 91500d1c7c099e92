''' <summary>
''' Removes the template setup from the Templates folder under the user's roaming application data.
''' Loading the form first shows a message dialog. The Installer button then shows another message
''' and, inside one Try block, either restores normal0.dotm as normal.dotm or, after a confirmation
''' dialog, deletes normal.dotm. In both cases it then removes the StudysPlusLycee folder, whose
''' location depends on the Word2007 check box. The other controls open the about box or a help
''' dialog, or close the form.
''' </summary>
Public Class DesinstallerStudys

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        AboutBoxStudys.Show()
    End Sub

    Private Sub Fermer_Click(sender As Object, e As EventArgs) Handles Fermer.Click
        Me.Close()
    End Sub

    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click
        DialogAideDesinstaller.ShowDialog()
    End Sub

    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click

        ' Vérification folders
        Dim pathVersion As String
        Dim CheminComplet As String
        Dim path As String

        pathVersion = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates")
        path = pathVersion
        ' A checked Word2007 box selects a fixed folder at the drive root. Otherwise the folder
        ' sits beside the templates, e.g. ...\Microsoft\Templates\StudysPlusLycee.
        If Word2007.Checked = True Then
            CheminComplet = "C:\StudysPlusLycee"
        Else
            CheminComplet = IO.Path.Combine(pathVersion, "StudysPlusLycee")
        End If


        ' Déclencher le résultat
        DialogMessage4.ShowDialog()

        Try

            If My.Computer.FileSystem.FileExists(IO.Path.Combine(path, "normal0.dotm")) Then
                ' The current normal.dotm is deleted first because RenameFile throws when a file
                ' with the target name already exists.
                If My.Computer.FileSystem.FileExists(IO.Path.Combine(path, "normal.dotm")) Then
                    My.Computer.FileSystem.DeleteFile(IO.Path.Combine(path, "normal.dotm"))
                End If
                My.Computer.FileSystem.RenameFile(IO.Path.Combine(path, "normal0.dotm"), "normal.dotm")
                If My.Computer.FileSystem.DirectoryExists(CheminComplet) Then
                    My.Computer.FileSystem.DeleteDirectory(CheminComplet, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

                DialogFinDesinstaller.ShowDialog()
            Else
                ' Without normal0.dotm, nothing is removed unless the dialog returns OK. Even
                ' then, the folder is deleted only when normal.dotm exists.
                If DialogMessage10.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If My.Computer.FileSystem.FileExists(IO.Path.Combine(path, "normal.dotm")) Then
                        My.Computer.FileSystem.DeleteFile(IO.Path.Combine(path, "normal.dotm"))
                        If My.Computer.FileSystem.DirectoryExists(CheminComplet) Then
                            My.Computer.FileSystem.DeleteDirectory(CheminComplet, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        End If
                        DialogFinDesinstaller.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
            ' An exception stops the remaining steps, so normal.dotm can already be gone while the
            ' folder is still in place.
            MsgBox("Erreur lors de la déinstallation du modèle " & ex.Message)
        End Try
    End Sub

    Private Sub DesinstallerStudys_load(sender As Object, e As EventArgs) Handles MyBase.Load
        DialogMessage1Desinstalle.ShowDialog()
    End Sub


End Class
