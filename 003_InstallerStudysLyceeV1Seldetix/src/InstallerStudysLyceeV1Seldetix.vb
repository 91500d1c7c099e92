Imports System.Net
Imports System.IO
Imports System.IO.Compression

Public Class InstallerStudysLyceeV1Seldetix

    ''' <summary>
    ''' Shared between downLoad and downloadFile_Completed: downLoad clears both before each
    ''' transfer, and the completion handler fills them. fichierTelecharge ends the wait loop, and
    ''' erreurTelechargement carries any failure back to be rethrown.
    ''' </summary>
    Dim fichierTelecharge As Boolean
    Dim erreurTelechargement As Exception

    ''' <summary>
    ''' The whole install runs on one click. It recreates a Temp folder under the startup path and
    ''' picks an archive name and template file from the checkboxes. It gets the zip either from a
    ''' user-chosen folder or by download, extracts it, and copies its StudysPlusLycee folder into
    ''' place. It then installs the .dotm either automatically, moving normal.dotm aside, or with a
    ''' desktop shortcut. Finally it cleans up and can offer two optional speech downloads.
    ''' </summary>
    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click
        ' Each archive base name matches a folder of the same name inside the zip, and that folder
        ' holds the paired .dotm. For example, nomZipSV gives studys_lycee2010sv.zip, which
        ' extracts to studys_lycee2010sv\studys_Lycee2010SV.dotm.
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

        ' The URL is built by plain concatenation with the archive name. So this setting must end
        ' with its own separator: base + "studys_lycee2010" + ".zip".
        Dim adresseInternet As String = My.Settings.adresseInternet
        Dim urlStudysVoice As String = My.Settings.urlStudysVoice
        Dim urlStudysVoiceRuntime As String = My.Settings.urlStudysVoiceRuntime
        Dim nomStudysVoiceRuntime As String = "SpeechPlatformRuntime" & ".msi"
        Dim nomStudysVoice As String = "MSSpeech_TTS_fr-FR_Hortense" & ".msi"

        Dim nomProgramme, deleteDirectory, repertoireExtraction, repertoireVersionWord, adresseWord, modeleWordPlus As String
        Dim cheminRepertoire As String
        Dim fichierModele As String

        ' A fresh dialog is created on every click, and each later use sets Description and
        ' ShowNewFolderButton before ShowDialog.
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        nomProgramme = Application.StartupPath

        '                                   NOM DU PROGRAMME
        '--------------------------------------------------------------------------------------------
        '   Permet de connaitre le nom du repertoire du programme

        deleteDirectory = IO.Path.Combine(nomProgramme, "Temp")
        cheminRepertoire = ""


        ' Temp is wiped and recreated so that a leftover archive or extracted folder from an
        ' earlier run cannot mix with this one. Downloads are saved here.
        If My.Computer.FileSystem.DirectoryExists(deleteDirectory) Then
            My.Computer.FileSystem.DeleteDirectory(deleteDirectory, FileIO.DeleteDirectoryOption.DeleteAllContents)

        End If
        My.Computer.FileSystem.CreateDirectory(deleteDirectory)

        '                             NOM DE L'UTILSATEUR 
        '-------------------------------------------------------------------------------------------------------
        repertoireVersionWord = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates")

        adresseWord = ""
        fichierModele = ""

        ' The three version checks are independent. If more than one were checked, the later
        ' block's values would win.
        If Me.Word2007.Checked = True Then
            adresseWord = nomTemplate
            fichierModele = templateExtension
        End If


        ' SVNon selects the plain variant, and any other state selects the SV variant. The
        ' Word2007 branch has only one variant.
        If Me.Word2010.Checked = True Then
            If Me.SVNon.Checked = True Then
                adresseWord = nomZip
                fichierModele = templateExtensionWord2010
            Else
                adresseWord = nomZipSV
                fichierModele = templateExtensionSV

            End If
        End If


        If Me.Word2013.Checked = True Then
            If Me.SVNon.Checked = True Then
                adresseWord = nomZipWord2016
                fichierModele = templateExtensionWord2016
            Else
                adresseWord = nomZipWord2016SV
                fichierModele = templateExtension2016SV
            End If
        End If


        'CasRecherche
        If Me.RechercheLocale.Checked = True Then
            ' For a local search, the user points at the folder that already holds the zip.
            ' Extraction then happens in that folder rather than Temp, and cheminRepertoire
            ' records the extracted folder so the end of the run can delete it.
            Me.FolderBrowserDialog1.Description = "Indiquer le dossier où se trouve le modèle à installer"
            Me.FolderBrowserDialog1.ShowNewFolderButton = False
            If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                repertoireExtraction = FolderBrowserDialog1.SelectedPath
                cheminRepertoire = IO.Path.Combine(repertoireExtraction, adresseWord)

            Else
                ' On cancel, the freshly created Temp folder is removed before leaving.
                supprimerRepertoire(deleteDirectory)
                MessageBox.Show("Arrêt de l'installation", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If


        Else
            ' The archive is saved into Temp under its own name, so the extraction step below
            ' finds it at repertoireExtraction\adresseWord.zip, the same as in the local case.
            Dim urlZip As String = adresseInternet & adresseWord & ".zip"

            modeleWordPlus = IO.Path.Combine(deleteDirectory, adresseWord & ".zip")

            ' On failure, downLoad has already shown the error and deleted the partial file. The
            ' Temp folder is cleared at the start of the next run.
            If downLoad(urlZip, modeleWordPlus) = False Then
                Exit Sub

            End If

            DialogMessage2.ShowDialog()

            repertoireExtraction = deleteDirectory

        End If

        ' Any earlier extraction is removed first, because ExtractToDirectory throws when a file
        ' it would write already exists.
        If My.Computer.FileSystem.DirectoryExists(IO.Path.Combine(repertoireExtraction, adresseWord)) Then
            supprimerRepertoire(IO.Path.Combine(repertoireExtraction, adresseWord))
        End If
        Try
            ' The code expects the archive to contain a top-level adresseWord folder holding the
            ' .dotm and a StudysPlusLycee subfolder. Every path built after this depends on that
            ' layout.
            System.IO.Compression.ZipFile.ExtractToDirectory(IO.Path.Combine(repertoireExtraction, adresseWord & ".zip"), repertoireExtraction)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'extraction de l'archive .zip : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            supprimerRepertoire(deleteDirectory)
            Exit Sub
        End Try

        Dim repertoireTemplate As String = ""

        ' With Demande, the user chooses the template destination. The Word2007 case always puts
        ' the support folder at C:\StudysPlusLycee, while the other versions place it next to the
        ' chosen destination.
        If Me.Demande.Checked = True Then
            Me.FolderBrowserDialog1.Description = "Indiquer le dossier où il faut installer le modèle"
            Me.FolderBrowserDialog1.ShowNewFolderButton = True
            If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Dim cheminRepertoireTemplate As String = Me.FolderBrowserDialog1.SelectedPath
                If Me.Word2007.Checked = True Then
                    modeleWordPlus = "C:\StudysPlusLycee"
                Else
                    modeleWordPlus = IO.Path.Combine(cheminRepertoireTemplate, "StudysPlusLycee")
                End If
                repertoireTemplate = cheminRepertoireTemplate


            Else
                supprimerRepertoire(deleteDirectory)
                Exit Sub

            End If
        Else

            ' Without Demande, the template goes to the user Templates folder. The support folder
            ' follows the same Word2007 rule as above.
            repertoireTemplate = repertoireVersionWord

            If Me.Word2007.Checked = True Then
                modeleWordPlus = "C:\StudysPlusLycee"
            Else
                modeleWordPlus = IO.Path.Combine(repertoireVersionWord, "StudysPlusLycee")
            End If


        End If


        Try
            ' The support folder is replaced outright: it is deleted, recreated, and filled from
            ' the extracted StudysPlusLycee tree, with overwrite on.
            If My.Computer.FileSystem.DirectoryExists(modeleWordPlus) Then
                My.Computer.FileSystem.DeleteDirectory(modeleWordPlus, FileIO.DeleteDirectoryOption.DeleteAllContents)

            End If
            My.Computer.FileSystem.CreateDirectory(modeleWordPlus)
            My.Computer.FileSystem.CopyDirectory(IO.Path.Combine(repertoireExtraction, adresseWord, "StudysPlusLycee"), modeleWordPlus, True)

            ' In Automatique mode, an existing normal.dotm is moved aside. On the first run it is
            ' renamed normal0.dotm. Once normal0.dotm exists, the current normal.dotm is deleted
            ' instead, so the first backup is kept.
            If Me.Automatique.Checked = True Then
                DialogMessage4.ShowDialog()
                Dim normalWordPlus As String = IO.Path.Combine(repertoireTemplate, "normal.dotm")

                If My.Computer.FileSystem.FileExists(normalWordPlus) Then
                    If My.Computer.FileSystem.FileExists(IO.Path.Combine(repertoireTemplate, "normal0.dotm")) = False Then
                        My.Computer.FileSystem.RenameFile(normalWordPlus, "normal0.dotm")
                    Else
                        My.Computer.FileSystem.DeleteFile(IO.Path.Combine(repertoireTemplate, "normal.dotm"))
                    End If
                End If


                Try
                    ' CopyFile with overwrite True replaces an installed template of the same
                    ' name.
                    Dim templateDestination As String = IO.Path.Combine(repertoireTemplate, fichierModele)
                    Dim templateSource As String = IO.Path.Combine(repertoireExtraction, adresseWord, fichierModele)
                    My.Computer.FileSystem.CopyFile(templateSource, templateDestination, True)

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(deleteDirectory)
                    Exit Sub
                End Try

            Else

                ' Outside Automatique mode, the template is copied the same way, and a desktop
                ' shortcut to it is created through the Windows Script Host COM interop.
                Try
                    Dim templateDestination As String = IO.Path.Combine(repertoireTemplate, fichierModele)
                    Dim templateSource As String = IO.Path.Combine(repertoireExtraction, adresseWord, fichierModele)
                    My.Computer.FileSystem.CopyFile(templateSource, templateDestination, True)

                    Dim appLink As String
                    Dim wsh As New IWshRuntimeLibrary.IWshShell_Class
                    Dim shortcut As IWshRuntimeLibrary.IWshShortcut
                    Dim nomRaccourci As String

                    appLink = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    ' The shortcut is named after the template without its extension. For example,
                    ' studys_Lycee2010.dotm gives studys_Lycee2010.lnk on the desktop.
                    nomRaccourci = IO.Path.GetFileNameWithoutExtension(fichierModele)
                    shortcut = CType(wsh.CreateShortcut(IO.Path.Combine(appLink, nomRaccourci & ".lnk")), IWshRuntimeLibrary.IWshShortcut)
                    shortcut.TargetPath = IO.Path.Combine(repertoireTemplate, fichierModele)
                    shortcut.Save()

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(deleteDirectory)
                    Exit Sub
                End Try

            End If

        Catch ex As Exception
            ' This outer handler covers the support folder copy and the normal.dotm handling.
            ' Unlike the inner handlers, it exits without removing Temp.
            MsgBox("Erreur " & ex.Message)
            Exit Sub
        End Try

        ' Cleanup happens only after success. Temp is always removed, and cheminRepertoire removes
        ' the folder extracted beside the user's zip in the local-search case.
        DialogMessage3.ShowDialog()
        supprimerRepertoire(deleteDirectory)

        supprimerRepertoire(cheminRepertoire)

        ' The speech downloads need SVOui, a confirmation dialog and a target folder. Each file is
        ' then gated by its own dialog. An existing file is deleted first, and a failed download
        ' ends the handler before the final message.
        If Me.SVOui.Checked = True Then
            If DialogMessage5.ShowDialog = Windows.Forms.DialogResult.OK Then

                Me.FolderBrowserDialog1.Description = "Indiquer le dossier où il faut placer le téléchargement"
                Me.FolderBrowserDialog1.ShowNewFolderButton = True
                If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then


                    Dim cheminRepertoireDownload As String = Me.FolderBrowserDialog1.SelectedPath
                    ' One trailing backslash is trimmed from the selected path before it is
                    ' combined with the file names.
                    If cheminRepertoireDownload.LastIndexOf("\") = cheminRepertoireDownload.Length - 1 Then
                        cheminRepertoireDownload = cheminRepertoireDownload.Substring(0, cheminRepertoireDownload.Length - 1)
                    End If


                    'Télécharger Speech Platform Runtime
                    Dim download As String
                    Dim urlsoftware As String
                    If DialogMessage6.ShowDialog() = DialogResult.OK Then


                        download = IO.Path.Combine(cheminRepertoireDownload, nomStudysVoiceRuntime)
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


                        download = IO.Path.Combine(cheminRepertoireDownload, nomStudysVoice)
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

        ' This final dialog appears whenever the handler reaches its end, including when the
        ' speech step is skipped or cancelled.
        DialogMessage9.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the folder and everything in it if it exists. Errors are shown rather than thrown,
    ''' so callers carry on to their next step or Exit Sub.
    ''' </summary>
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

    ''' <summary>
    ''' Turns the asynchronous WebClient download into a blocking call that returns True or False.
    ''' Because the wait pumps messages, other handlers, including another click, can run meanwhile.
    ''' The shared fields only track one download at a time.
    ''' </summary>
    Private Function downLoad(adresse As String, depot As String) As Boolean

        Try

            ' A new client is created per call, so handlers attached here never pile up on a
            ' reused instance.
            Dim client As New WebClient

            fichierTelecharge = False
            erreurTelechargement = Nothing
            AddHandler client.DownloadProgressChanged, AddressOf downloadFile_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf downloadFile_Completed
            client.DownloadFileAsync(New Uri(adresse), depot)


            ' WebClient raises its events through the UI thread's message queue, so DoEvents is
            ' what lets downloadFile_Completed run and set the flag. It also keeps the progress
            ' bar repainting.
            While fichierTelecharge = False

                Application.DoEvents()

            End While

            ' A network or HTTP failure arrives as e.Error. Rethrowing it routes it to the Catch,
            ' which reports it, deletes the partial file and returns False.
            If erreurTelechargement IsNot Nothing Then
                Throw erreurTelechargement
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("Une erreur est survenue lors du téléchargement" & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            If My.Computer.FileSystem.FileExists(depot) Then My.Computer.FileSystem.DeleteFile(depot)

            Return False

        End Try

    End Function


    Private Sub downloadFile_ProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)

        Try
            ' ProgressPercentage runs from 0 to 100. A value outside the bar's Minimum–Maximum
            ' range throws, and the Catch reports it.
            Me.ProgressBar1.Value = e.ProgressPercentage
        Catch ex As Exception
            MsgBox("progresschanged")
        End Try

    End Sub

    Private Sub downloadFile_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' The error is stored before the flag is set, so when the wait loop sees the flag,
        ' erreurTelechargement is already final.
        erreurTelechargement = e.Error
        fichierTelecharge = True
    End Sub

    ''' <summary>
    ''' Each help button opens its dialog modally.
    ''' </summary>
    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click
        DialogAide1.ShowDialog()
    End Sub

    Private Sub Aide2_Click(sender As Object, e As EventArgs) Handles Aide2.Click
        DialogAide2.ShowDialog()
    End Sub

    Private Sub Aide4_Click(sender As Object, e As EventArgs) Handles Aide4.Click
        DialogAide4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicking the picture opens the about box modally.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        AboutBoxStudys.ShowDialog()
    End Sub

    Private Sub Aide3_Click_1(sender As Object, e As EventArgs) Handles Aide3.Click
        DialogAide3.ShowDialog()
    End Sub
End Class
