Imports System.Net
Imports System.IO
Imports System.IO.Compression

Public Class InstallerStudysLyceeV1Seldetix

    Dim fichierTelecharge As Boolean
    Dim erreurTelechargement As Exception

    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click
        Dim nomTemplate As String = "studys_lycee2007"
        Dim templateExtension As String = "studys_Lycee2007.dotm"
        Dim nomZip As String = "studys_lycee2010"
        Dim templateExtensionWord2010 As String = "studys_Lycee2010.dotm"
        Dim nomZipWord2016 As String = "studys_lycee2016"
        Dim templateExtensionWord2016 As String = "studys_Lycee2016.dotm"
        Dim nomZipSV As String = "studys_lycee2010sv"
        Dim templateExtensionSV As String = "studys_Lycee2010SV.dotm"
        Dim nomZipWord2016SV As String = "studys_lycee2016sv"
        Dim templateExtension2016SV As String = "studys_Lycee2016SV.dotm"

        Dim adresseInternet As String = "http://www.modeles-scolaires.example/uploads/5/5/8/5/55850567/"
        Dim urlStudysVoice As String = "http://download.microsoft.com/download/4/0/D/40D6347A-AFA5-417D-A9BB-173D937BEED4/MSSpeech_TTS_fr-FR_Hortense.msi"
        Dim urlStudysVoiceRuntime As String = "http://download.microsoft.com/download/A/6/4/A64012D6-D56F-4E58-85E3-531E56ABC0E6/x86_SpeechPlatformRuntime/SpeechPlatformRuntime.msi"
        Dim nomStudysVoiceRuntime As String = "SpeechPlatformRuntime" & ".msi"
        Dim nomStudysVoice As String = "MSSpeech_TTS_fr-FR_Hortense" & ".msi"

        Dim nomProgramme, deleteDirectory, repertoireExtraction, repertoireVersionWord, adresseWord, modeleWordPlus As String
        Dim cheminRepertoire As String
        Dim indexSlash As Integer
        Dim urlDeclaree As String

        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Dim executable As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        indexSlash = executable.IndexOf("\")
        nomProgramme = Mid(executable, indexSlash + 2, Len(executable))

        '                                   NOM DU PROGRAMME
        '--------------------------------------------------------------------------------------------
        '   Permet de connaitre le nom du repertoire du programme

        deleteDirectory = nomProgramme & "\" & "Temp"
        cheminRepertoire = ""


        If My.Computer.FileSystem.DirectoryExists(deleteDirectory) Then
            My.Computer.FileSystem.DeleteDirectory(deleteDirectory, FileIO.DeleteDirectoryOption.DeleteAllContents)

        End If
        My.Computer.FileSystem.CreateDirectory(deleteDirectory)

        '                             NOM DE L'UTILSATEUR 
        '-------------------------------------------------------------------------------------------------------
        Dim utilisateur As String = Environment.UserName

        repertoireVersionWord = "C:\Users\" & utilisateur & "\AppData\Roaming\Microsoft\Templates"

        adresseWord = ""
        urlDeclaree = ""

        If Me.Word2007.Checked = True Then
            adresseWord = nomTemplate
            urlDeclaree = templateExtension
        End If


        If Me.Word2010.Checked = True Then
            If Me.SVNon.Checked = True Then
                adresseWord = nomZip
                urlDeclaree = templateExtensionWord2010
            Else
                adresseWord = nomZipSV
                urlDeclaree = templateExtensionSV

            End If
        End If


        If Me.Word2013.Checked = True Then
            If Me.SVNon.Checked = True Then
                adresseWord = nomZipWord2016
                urlDeclaree = templateExtensionWord2016
            Else
                adresseWord = nomZipWord2016SV
                urlDeclaree = templateExtension2016SV
            End If
        End If


        'CasRecherche
        If Me.RechercheLocale.Checked = True Then
            Me.FolderBrowserDialog1.Description = "Indiquer le dossier où se trouve le modèle à installer"
            Me.FolderBrowserDialog1.ShowNewFolderButton = False
            If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                repertoireExtraction = FolderBrowserDialog1.SelectedPath
                cheminRepertoire = repertoireExtraction & "\" & adresseWord

            Else
                supprimerRepertoire(deleteDirectory)
                MessageBox.Show("Arrêt de l'installation", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If


        Else
            Dim urlZip As String = adresseInternet & adresseWord & ".zip"

            modeleWordPlus = deleteDirectory & "\" & adresseWord & ".zip"

            If downLoad(urlZip, modeleWordPlus) = False Then
                Exit Sub

            End If

            DialogMessage2.ShowDialog()

            repertoireExtraction = deleteDirectory

        End If

        If My.Computer.FileSystem.DirectoryExists(repertoireExtraction & "\" & adresseWord) Then
            supprimerRepertoire(repertoireExtraction & "\" & adresseWord)
        End If
        Try
            System.IO.Compression.ZipFile.ExtractToDirectory(repertoireExtraction & "\" & adresseWord & ".zip", repertoireExtraction)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'extraction de l'archive .zip : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            supprimerRepertoire(deleteDirectory)
            Exit Sub
        End Try

        Dim repertoireTemplate As String = ""

        If Me.Demande.Checked = True Then
            Me.FolderBrowserDialog1.Description = "Indiquer le dossier où il faut installer le modèle"
            Me.FolderBrowserDialog1.ShowNewFolderButton = True
            If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Dim cheminRepertoireTemplate As String = Me.FolderBrowserDialog1.SelectedPath
                If Me.Word2007.Checked = True Then
                    modeleWordPlus = "C:\StudysPlusLycee"
                Else
                    modeleWordPlus = cheminRepertoireTemplate & "\StudysPlusLycee"
                End If
                repertoireTemplate = cheminRepertoireTemplate


            Else
                supprimerRepertoire(deleteDirectory)
                Exit Sub

            End If
        Else

            repertoireTemplate = repertoireVersionWord

            If Me.Word2007.Checked = True Then
                modeleWordPlus = "C:\StudysPlusLycee"
            Else
                modeleWordPlus = repertoireVersionWord & "\StudysPlusLycee"
            End If


        End If


        Try
            If My.Computer.FileSystem.DirectoryExists(modeleWordPlus) Then
                My.Computer.FileSystem.DeleteDirectory(modeleWordPlus, FileIO.DeleteDirectoryOption.DeleteAllContents)

            End If
            My.Computer.FileSystem.CreateDirectory(modeleWordPlus)
            My.Computer.FileSystem.CopyDirectory(repertoireExtraction & "\" & adresseWord & "\StudysPlusLycee", modeleWordPlus, True)

            If Me.Automatique.Checked = True Then
                DialogMessage4.ShowDialog()
                Dim normalWordPlus As String = repertoireTemplate & "\normal.dotm"

                If My.Computer.FileSystem.FileExists(normalWordPlus) Then
                    If My.Computer.FileSystem.FileExists(repertoireTemplate & "\normal0.dotm") = False Then
                        My.Computer.FileSystem.RenameFile(normalWordPlus, "normal0.dotm")
                    Else
                        My.Computer.FileSystem.DeleteFile(repertoireTemplate & "\normal.dotm")
                    End If
                End If


                Try
                    Dim repertoireNormal As String = repertoireTemplate & "\" & urlDeclaree
                    Dim templateSource As String = repertoireExtraction & "\" & adresseWord & "\" & urlDeclaree
                    My.Computer.FileSystem.CopyFile(templateSource, repertoireNormal, True)

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(deleteDirectory)
                    Exit Sub
                End Try

            Else

                Try
                    Dim repertoireNormal As String = repertoireTemplate & "\" & urlDeclaree
                    Dim templateSource As String = repertoireExtraction & "\" & adresseWord & "\" & urlDeclaree
                    My.Computer.FileSystem.CopyFile(templateSource, repertoireNormal, True)

                    Dim appLink As String
                    Dim wsh As New IWshRuntimeLibrary.IWshShell_Class
                    Dim shortcut As IWshRuntimeLibrary.IWshShortcut
                    Dim nomRaccourci As String

                    appLink = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    nomRaccourci = urlDeclaree.Substring(0, urlDeclaree.Length - 4)
                    shortcut = CType(wsh.CreateShortcut(appLink & "\" & nomRaccourci & ".lnk"), IWshRuntimeLibrary.IWshShortcut)
                    shortcut.TargetPath = repertoireTemplate & "\" & urlDeclaree
                    shortcut.Save()

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(deleteDirectory)
                    Exit Sub
                End Try

            End If

        Catch ex As Exception
            MsgBox("Erreur " & ex.Message)
            Exit Sub
        End Try

        DialogMessage3.ShowDialog()
        supprimerRepertoire(deleteDirectory)

        supprimerRepertoire(cheminRepertoire)

        If Me.SVOui.Checked = True Then
            If DialogMessage5.ShowDialog = Windows.Forms.DialogResult.OK Then

                Me.FolderBrowserDialog1.Description = "Indiquer le dossier où il faut placer le téléchargement"
                Me.FolderBrowserDialog1.ShowNewFolderButton = True
                If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then


                    Dim cheminRepertoireDownload As String = Me.FolderBrowserDialog1.SelectedPath
                    If cheminRepertoireDownload.LastIndexOf("\") = cheminRepertoireDownload.Length - 1 Then
                        cheminRepertoireDownload = cheminRepertoireDownload.Substring(0, cheminRepertoireDownload.Length - 1)
                    End If


                    'Télécharger Speech Platform Runtime
                    Dim download As String
                    Dim urlsoftware As String
                    If DialogMessage6.ShowDialog() = DialogResult.OK Then


                        download = cheminRepertoireDownload & "\" & nomStudysVoiceRuntime
                        urlsoftware = urlStudysVoiceRuntime

                        If My.Computer.FileSystem.FileExists(download) Then
                            My.Computer.FileSystem.DeleteFile(download)
                        End If

                        If Me.downLoad(urlsoftware, download) = False Then
                            Exit Sub
                        End If

                    End If

                    'Télécharger Studys Voice
                    If DialogMessage7.ShowDialog = DialogResult.OK Then


                        download = cheminRepertoireDownload & "\" & nomStudysVoice
                        urlsoftware = urlStudysVoice

                        If My.Computer.FileSystem.FileExists(download) Then
                            My.Computer.FileSystem.DeleteFile(download)
                        End If

                        If Me.downLoad(urlsoftware, download) = False Then
                            Exit Sub
                        End If

                    End If

                    DialogMessage8.ShowDialog()

                End If
            End If
        End If

        DialogMessage9.ShowDialog()

    End Sub

    Private Sub supprimerRepertoire(chemin As String)
        Try
            If My.Computer.FileSystem.DirectoryExists(chemin) Then
                My.Computer.FileSystem.DeleteDirectory(chemin, FileIO.DeleteDirectoryOption.DeleteAllContents)

            End If

        Catch ex As Exception
            MessageBox.Show("Erreur : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub Fermer_Click(sender As Object, e As EventArgs) Handles Fermer.Click
        Me.Close()
    End Sub

    Private Function downLoad(adresse As String, depot As String) As Boolean

        Try

            Dim client As New WebClient

            fichierTelecharge = False
            erreurTelechargement = Nothing
            AddHandler client.DownloadProgressChanged, AddressOf downloadFile_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf downloadFile_Completed
            client.DownloadFileAsync(New Uri(adresse), depot)


            While fichierTelecharge = False

                Application.DoEvents()

            End While

            If erreurTelechargement IsNot Nothing Then
                Throw erreurTelechargement
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("Une erreur est survenue lors du téléchargement" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            supprimerRepertoire(depot)

            Return False

        End Try

    End Function


    Private Sub downloadFile_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)

        Try
            Me.ProgressBar1.Value = e.ProgressPercentage
            If e.ProgressPercentage = 100 Then
                fichierTelecharge = True

            End If
        Catch ex As Exception
            MsgBox("progresschanged")
        End Try

    End Sub

    Private Sub downloadFile_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        erreurTelechargement = e.Error
        fichierTelecharge = True
    End Sub

    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click
        DialogAide1.ShowDialog()
    End Sub

    Private Sub Aide2_Click(sender As Object, e As EventArgs) Handles Aide2.Click
        DialogAide2.ShowDialog()
    End Sub

    Private Sub Aide4_Click(sender As Object, e As EventArgs) Handles Aide4.Click
        DialogAide4.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        AboutBoxStudys.ShowDialog()
    End Sub

    Private Sub Aide3_Click_1(sender As Object, e As EventArgs) Handles Aide3.Click
        DialogAide3.ShowDialog()
    End Sub
End Class
