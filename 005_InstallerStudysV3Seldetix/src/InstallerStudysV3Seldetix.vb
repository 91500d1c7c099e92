''' <summary>
''' Installs one Studys template chosen on the form (level, speech option and target version) by
''' downloading its zip archive, or reading it from a local folder, into a Temp folder beside the
''' executable and extracting it there. It then copies the archive's StudysPlus folder to a support
''' location and the .dotm template either into the word processor's STARTUP folder under a fixed
''' name or into a user-chosen folder with a desktop shortcut. For the speech variants it can also
''' download two optional .msi files. Downloads go through downLoad, which runs WebClient
''' asynchronously and pumps messages until downloadFile_Completed sets the two shared fields. Every
''' abort path shows a message and removes the Temp folder through supprimerRepertoire.
''' </summary>
Public Class InstallerStudysV3Seldetix

    ''' <summary>
    ''' Shared with downLoad and downloadFile_Completed: downLoad resets it to False before each
    ''' download and loops until the completion handler sets it to True.
    ''' </summary>
    Private fichierTelecharge As Boolean ' pendant le téléchargement des fichiers, à vrai, une fois téléchargé
    ''' <summary>
    ''' Holds the error reported by the completion handler (Nothing on success) so that downLoad can
    ''' rethrow it on the UI thread once the wait loop ends.
    ''' </summary>
    Private erreurTelechargement As Exception
    ' Cette installation concerne l'installation dans le dossier STARTUP 
    ' L'idée essentielle est qu'en user, Studys s'installe au démarrage de Word et en admin, on installe manuellement Studys en masse.
    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click
        Dim repertoireStarup, repertoireModele, nomModeleStuPrim2007, nomModeleStuPrim2010, nomModeleStuPrim2016, nomModeleStuPrim2010sv, nomModeleStuPrim2016sv, _
            nomModeleStuCol2007, nomModeleStuCol2010, nomModeleStuCol2016, nomModeleStuCol2010sv, nomModeleStuCol2016sv As String
        Dim nomModeleStuAda2007, nomModeleStuAda2010, nomModeleStuAda2016 As String
        '  synthèse vocale
        Dim urlStudysSV, adressePrimaireSv, chemin, nomZip, nomZipZipe, dossier_tmp, dossier_zip As String
        Dim downldSpeechRuntime, downldLOFR, nomModelefrStu, urlFrStu, nomLOFR As String
        Dim urlSpeechRuntime, nomSpeechRuntime, dossier_install_defaut, dossier2_install_defaut, URL As String

        nomModeleStuAda2007 = "studys_adaptateur2007"
        nomModeleStuAda2010 = "studys_adaptateur2010"
        nomModeleStuAda2016 = "studys_adaptateur2016"
        nomModeleStuPrim2007 = "studys_primaire2007"
        nomModeleStuPrim2010 = "studys_primaire2010"
        nomModeleStuPrim2016 = "studys_primaire2016"
        nomModeleStuPrim2010sv = "studys_primaire2010sv"
        nomModeleStuPrim2016sv = "studys_primaire2016sv"
        nomModeleStuCol2007 = "studys_college2007"
        nomModeleStuCol2010 = "studys_college2010"
        nomModeleStuCol2016 = "studys_college2016"
        nomModeleStuCol2010sv = "studys_college2010sv"
        nomModeleStuCol2016sv = "studys_college2016sv"

        ' URL is a prefix that is joined directly to the archive name with no separator, so the
        ' setting must end in whatever the server path needs, e.g. URL & "studys_college2016" &
        ' ".zip".
        URL = My.Settings.URL
        urlFrStu = My.Settings.urlFrStu
        urlSpeechRuntime = My.Settings.urlSpeechRuntime
        nomSpeechRuntime = "SpeechPlatformRuntime.msi"
        nomModelefrStu = "MSSpeech_TTS_fr-FR_Hortense.msi"

        FolderBrowserDialog1 = New FolderBrowserDialog
        Dim Fichier As String


        Dim cheminExe As String
        cheminExe = Application.StartupPath
        ' Downloads and extracted archives go under Temp next to the executable, which is deleted
        ' again at the end or on most aborts.
        dossier_tmp = IO.Path.Combine(cheminExe, "Temp")
        dossier_zip = ""

        ' Emptying Temp first keeps a stale archive or extracted folder from an earlier run from
        ' being used in place of the new one.
        If My.Computer.FileSystem.DirectoryExists(dossier_tmp) Then
            My.Computer.FileSystem.DeleteDirectory(dossier_tmp, FileIO.DeleteDirectoryOption.DeleteAllContents)

        End If
        My.Computer.FileSystem.CreateDirectory(dossier_tmp)

        ' This value is always replaced later, by the Demande branch or by its Else branch, before
        ' it is used.
        dossier2_install_defaut = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates") ' pour mettre studysPlus par défaut
        dossier_install_defaut = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Word", "STARTUP")

        nomZip = ""
        nomZipZipe = ""


        ' Each level block sets the archive base name nomZip and the template file name
        ' nomZipZipe. If several boxes were checked, the later blocks would overwrite the earlier
        ' ones. Example: EnfantPrimaire with Word2010 gives nomZip "studys_primaire2010", so the
        ' download is studys_primaire2010.zip and the template is studys_primaire2010.dotm.
        If EnfantPrimaire.Checked Then

            If Word2007.Checked Then
                nomZip = nomModeleStuPrim2007
                nomZipZipe = "studys_primaire2007.dotm"
            End If
            If Word2010.Checked Then
                nomZip = nomModeleStuPrim2010
                nomZipZipe = "studys_primaire2010.dotm"
            End If
            If Word2013.Checked Then
                nomZip = nomModeleStuPrim2016
                nomZipZipe = "studys_primaire2016.dotm"
            End If
        End If
        If EnfantPrimaireSV.Checked Then

            ' Speech variants exist only for 2010 and 2016, so choosing 2007 stops here before any
            ' download, after removing Temp.
            If Word2007.Checked Then
                MessageBox.Show("Il n'y a pas de version avec synthèse vocale pour Word 2007. Arrêt de l'installation", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                supprimerRepertoire(dossier_tmp)
                Return

            End If
            If Word2010.Checked Then
                nomZip = nomModeleStuPrim2010sv
                nomZipZipe = "studys_primaire2010SV.dotm"
            End If
            If Word2013.Checked Then
                nomZip = nomModeleStuPrim2016sv
                nomZipZipe = "studys_primaire2016SV.dotm"
            End If
        End If

        If College.Checked Then

            If Word2007.Checked Then
                nomZip = nomModeleStuCol2007
                nomZipZipe = "studys_college2007.dotm"
            End If
            If Word2010.Checked Then
                nomZip = nomModeleStuCol2010
                nomZipZipe = "studys_college2010.dotm"
            End If
            If Word2013.Checked Then
                nomZip = nomModeleStuCol2016
                nomZipZipe = "studys_college2016.dotm"
            End If
        End If
        If CollegeSV.Checked Then
            If Word2007.Checked Then
                MessageBox.Show("Il n'y a pas de version avec synthèse vocale pour Word 2007. Arrêt de l'installation", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                supprimerRepertoire(dossier_tmp)
                Return

            End If
            If Word2010.Checked Then
                nomZip = nomModeleStuCol2010sv
                nomZipZipe = "studys_college2010SV.dotm"
            End If
            If Word2013.Checked Then
                nomZip = nomModeleStuCol2016sv
                nomZipZipe = "studys_college2016SV.dotm"
            End If
        End If

        If Adaptateur.Checked Then

            If Word2007.Checked Then
                nomZip = nomModeleStuAda2007
                nomZipZipe = "studys_adaptateur2007.dotm"
            End If
            If Word2010.Checked Then
                nomZip = nomModeleStuAda2010
                nomZipZipe = "studys_adaptateur2010.dotm"
            End If
            If Word2013.Checked Then
                nomZip = nomModeleStuAda2016
                nomZipZipe = "studys_adaptateur2016.dotm"
            End If
        End If

        ' In local mode the archive must already be in the chosen folder as nomZip & ".zip". It is
        ' extracted there rather than in Temp, and dossier_zip records the extracted folder so it
        ' can be deleted at the end.
        If RechercheLocale.Checked Then ' recherche du ficher modèle en local
            FolderBrowserDialog1.Description = "Indiquer le dossier où se trouve le modèle à installer"
            FolderBrowserDialog1.ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                repertoireModele = FolderBrowserDialog1.SelectedPath
                dossier_zip = IO.Path.Combine(repertoireModele, nomZip)
            Else
                supprimerRepertoire(dossier_tmp)
                MessageBox.Show("Arrêt de l'installation", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        Else
            ' URL des fichiers à télécharger

            urlStudysSV = URL & nomZip & ".zip"

            adressePrimaireSv = IO.Path.Combine(dossier_tmp, nomZip & ".zip")
            ' downLoad has already shown the error and deleted any partial file, so the handler
            ' only needs to stop.
            If Not downLoad(urlStudysSV, adressePrimaireSv) Then
                Exit Sub
            End If
            DialogMessage2.ShowDialog()
            repertoireModele = dossier_tmp
        End If
        ' Unzip f. studys
        ' lien : http://www.developpez.net/forums/d1202756/dotnet/langages/vb-net/vb-net-decompression-d-archives-zip/
        ' lien :  http://www.vbfrance.com/codes/EXTRAIRE-FICHIERS-ARCHIVES-ZIP-FRAMEWORK-NET_29278.aspx

        If My.Computer.FileSystem.DirectoryExists(IO.Path.Combine(repertoireModele, nomZip)) Then
            supprimerRepertoire(IO.Path.Combine(repertoireModele, nomZip))
        End If
        Try
            ' Later paths assume the archive contains a folder named nomZip that holds the .dotm
            ' template and a StudysPlus subfolder, e.g. Temp\studys_college2016\StudysPlus.
            System.IO.Compression.ZipFile.ExtractToDirectory(IO.Path.Combine(repertoireModele, nomZip & ".zip"), repertoireModele)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'extraction de l'archive .zip : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            supprimerRepertoire(dossier_tmp)
            Exit Sub
        End Try

        ' With Demande checked, the user picks the template's destination. StudysPlus then goes
        ' into a StudysPlus subfolder of that choice, except for 2007, which always uses
        ' C:\StudysPlus.
        If Demande.Checked Then

            FolderBrowserDialog1.Description = "Indiquer le dossier où il faut installer le modèle"
            FolderBrowserDialog1.ShowNewFolderButton = True
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Fichier = FolderBrowserDialog1.SelectedPath
                If Word2007.Checked Then
                    dossier2_install_defaut = "C:\StudysPlus"
                Else
                    dossier2_install_defaut = IO.Path.Combine(Fichier, "StudysPlus")
                End If
                repertoireStarup = Fichier

            Else
                supprimerRepertoire(dossier_tmp)
                Return
            End If
        Else
            ' Without Demande, the template goes to the per-user STARTUP folder under
            ' ApplicationData, and StudysPlus goes under Templates.
            repertoireStarup = dossier_install_defaut ' vaut : dossier starup défini plus haut

            If Word2007.Checked Then
                dossier2_install_defaut = "C:\StudysPlus" ' C'est le choix car studys2007 ne peut pas s'installer au démarrage, d'où le choix du dossier templates.
            Else
                dossier2_install_defaut = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates", "StudysPlus") ' pour mettre studysPlus par défaut
            End If
        End If

        Try

            ' The StudysPlus destination is replaced wholesale, so files from an earlier install
            ' that the new archive lacks do not survive.
            If My.Computer.FileSystem.DirectoryExists(dossier2_install_defaut) Then
                My.Computer.FileSystem.DeleteDirectory(dossier2_install_defaut, FileIO.DeleteDirectoryOption.DeleteAllContents)

            End If
            My.Computer.FileSystem.CreateDirectory(dossier2_install_defaut)

            ' The True argument overwrites files, although the destination was just recreated
            ' empty.
            My.Computer.FileSystem.CopyDirectory(IO.Path.Combine(repertoireModele, nomZip, "StudysPlus"), dossier2_install_defaut, True)
            ' Automatic mode always installs under the fixed name studys_template.dotm, so only
            ' one Studys template sits in that folder at a time. The old file is deleted first
            ' because this CopyFile call has no overwrite flag and would throw if the target
            ' existed.
            If Automatique.Checked Then ' installation automatique,le tutoriel est inséré à partir du dossier du modèle à installer.
                nomLOFR = IO.Path.Combine(repertoireStarup, "studys_template.dotm")
                Try

                    If My.Computer.FileSystem.FileExists(nomLOFR) Then
                        My.Computer.FileSystem.DeleteFile(nomLOFR)
                    End If
                    downldLOFR = IO.Path.Combine(repertoireModele, nomZip, nomZipZipe)

                    My.Computer.FileSystem.CopyFile(downldLOFR, nomLOFR)

                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(dossier_tmp)
                    Exit Sub
                End Try
            Else ' Installation manuelle. Installe le modèle à partir du dossier d'installation choisi par l'utilisateur

                Try
                    ' Manual mode keeps the template's own name and overwrites it. It then puts a
                    ' desktop shortcut named after the template without its extension, e.g.
                    ' studys_college2016SV.lnk, that points to the copied file.
                    nomLOFR = IO.Path.Combine(repertoireStarup, nomZipZipe)
                    downldLOFR = IO.Path.Combine(repertoireModele, nomZip, nomZipZipe)
                    My.Computer.FileSystem.CopyFile(downldLOFR, nomLOFR, True)

                    Dim wsh As IWshRuntimeLibrary.IWshShell_Class
                    Dim shortCut As IWshRuntimeLibrary.IWshShortcut
                    Dim Desktop As String
                    Dim CleSansExt As String
                    wsh = New IWshRuntimeLibrary.IWshShell_Class
                    Desktop = Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
                    CleSansExt = System.IO.Path.GetFileNameWithoutExtension(nomZipZipe)
                    shortCut = CType(wsh.CreateShortcut(IO.Path.Combine(Desktop, CleSansExt & ".lnk")), IWshRuntimeLibrary.IWshShortcut)
                    shortCut.TargetPath = IO.Path.Combine(repertoireStarup, nomZipZipe)
                    shortCut.Save()


                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    supprimerRepertoire(dossier_tmp)
                    Exit Sub
                End Try
            End If

        Catch ex As Exception
            ' This outer handler catches failures in the StudysPlus folder steps. The inner
            ' handlers around the template copy already show their own message and leave on their
            ' own.
            MsgBox("Erreur " & ex.Message)
            Exit Sub
        End Try


        ' Installation référence de Studys
        DialogMessage3.ShowDialog()

        ' In local mode dossier_zip names the folder extracted beside the user's archive.
        ' supprimerRepertoire checks that a folder exists before deleting it.
        supprimerRepertoire(dossier_tmp)
        supprimerRepertoire(dossier_zip)

        'Suite installation faculatuve 
        If (EnfantPrimaireSV.Checked Or CollegeSV.Checked) Then
            If DialogMessage5.ShowDialog() = Windows.Forms.DialogResult.OK Then ' Téléchargement des fichiers tiers optionnel

                ' Sélection du dossier d'installation
                FolderBrowserDialog1.Description = "Indiquer le dossier où il faut placer le téléchargement"
                FolderBrowserDialog1.ShowNewFolderButton = True
                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Fichier = FolderBrowserDialog1.SelectedPath ' fichier = ce que l'utilisateur a choisi
                    ' A selected path that ends in a separator, such as a drive root "D:\",
                    ' becomes "D:" here. Path.Combine then adds the separator back.
                    If Fichier.LastIndexOf("\") = Fichier.Length - 1 Then
                        Fichier = Fichier.Substring(0, Fichier.Length - 1)
                    End If

                    ' Each optional file is confirmed on its own and any existing copy is deleted
                    ' before download. A failed download leaves the method at once, so the later
                    ' steps and the final dialog are skipped.
                    If DialogMessage6.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        adressePrimaireSv = IO.Path.Combine(Fichier, nomSpeechRuntime)
                        downldSpeechRuntime = urlSpeechRuntime
                        If My.Computer.FileSystem.FileExists(adressePrimaireSv) Then
                            My.Computer.FileSystem.DeleteFile(adressePrimaireSv)
                        End If

                        If Not downLoad(downldSpeechRuntime, adressePrimaireSv) Then ' si erreur : abandon générale.
                            Exit Sub
                        End If
                    End If

                    ' Installation du synthétiseur vocal

                    If DialogMessage7.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        chemin = IO.Path.Combine(Fichier, nomModelefrStu)
                        If My.Computer.FileSystem.FileExists(chemin) Then
                            My.Computer.FileSystem.DeleteFile(chemin)
                        End If

                        If Not downLoad(urlFrStu, chemin) Then ' si erreur : abandon générale.
                            Exit Sub
                        End If

                    End If

                    DialogMessage8.ShowDialog() ' Drag and drop maintenant

                End If
            End If
        End If

        ' Shown on every path that reaches the end, including when the optional speech downloads
        ' were declined.
        DialogMessage9.ShowDialog()                 ' Expliquer le drag and drop
    End Sub

    ''' <summary>
    ''' Errors are reported in a message box rather than thrown, so a failed cleanup never
    ''' interrupts the caller's own abort or completion path.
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
        Close()
    End Sub

    ''' <summary>
    ''' Starts an asynchronous WebClient download so that progress events can drive ProgressBar1. It
    ''' then blocks the handler by pumping Application.DoEvents until downloadFile_Completed sets
    ''' fichierTelecharge. A failure, whether from starting the download or stored by the completion
    ''' handler, lands in the Catch block. That block reports it, deletes the partial file at depot
    ''' and returns False. It returns True only after a completed download with no error.
    ''' </summary>
    Private Function downLoad(adresse As String, depot As String) As Boolean  ' fonction vrai si on a pu télécharger le fichier
        Try

            Dim client As New System.Net.WebClient
            fichierTelecharge = False
            erreurTelechargement = Nothing
            AddHandler client.DownloadProgressChanged, AddressOf downloadFile_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf downloadFile_Completed
            client.DownloadFileAsync(New Uri(adresse), depot) ' Asynchrone pour le progressChanged
            ' While this loop runs, other form events are still processed through DoEvents, which
            ' is what lets the progress bar repaint during the download.
            While Not fichierTelecharge
                Application.DoEvents()
            End While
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

    ''' <summary>
    ''' ProgressPercentage runs from 0 to 100, which fits a ProgressBar with default Minimum and
    ''' Maximum. An out-of-range value would only show the small message box.
    ''' </summary>
    Private Sub downloadFile_ProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Try
            ProgressBar1.Value = e.ProgressPercentage
        Catch ex As Exception
            MsgBox("progresschanged")
        End Try
    End Sub

    ''' <summary>
    ''' The error is stored before the flag is set, so when downLoad's loop sees fichierTelecharge
    ''' become True, erreurTelechargement already holds this download's outcome.
    ''' </summary>
    Private Sub downloadFile_Completed(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        erreurTelechargement = e.Error
        fichierTelecharge = True
    End Sub

    ''' <summary>
    ''' Each help button opens its own modal help dialog and has no effect on the installation
    ''' state.
    ''' </summary>
    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click
        DialogAide1.ShowDialog()
    End Sub

    Private Sub Aide2_Click(sender As Object, e As EventArgs) Handles Aide2.Click
        DialogAide2.ShowDialog()

    End Sub

    Private Sub Aide3_Click(sender As Object, e As EventArgs) Handles Aide3.Click
        DialogAide3.ShowDialog()
    End Sub

    Private Sub Aide4_Click(sender As Object, e As EventArgs) Handles Aide4.Click
        DialogAide4.ShowDialog()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        AboutBoxStudys.ShowDialog()

    End Sub
End Class
