Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports InstallerStudysLyceeV1Seldetix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the installer and the uninstaller, run through the program's own buttons against
''' the stand-in server, with the user's folders under a temporary home.
''' </summary>
Public Class InstallerTests
    Implements IClassFixture(Of ServeurTelechargement), IDisposable

    ''' <summary>
    ''' xUnit shares serveur across every test of the class but builds a new instance for each test,
    ''' so maison is a new GUID-named folder per test.
    ''' </summary>
    Private ReadOnly serveur As ServeurTelechargement
    Private ReadOnly maison As String = Path.Combine(Path.GetTempPath(), "studys_maison_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' templates lies under the folder that XDG_CONFIG_HOME points to, which is where the program
    ''' reads and writes its template files here.
    ''' </summary>
    Private ReadOnly templates As String = Path.Combine(maison, ".config", "Microsoft", "Templates")
    Private ReadOnly bureau As String = Path.Combine(maison, "Bureau")

    ''' <summary>
    ''' Mono reads the application data folder from XDG_CONFIG_HOME and the desktop from its
    ''' user-dirs.dirs at each call; the settings point at the stand-in server.
    ''' </summary>
    Public Sub New(serveur As ServeurTelechargement)
        Me.serveur = serveur
        Directory.CreateDirectory(templates)
        Directory.CreateDirectory(bureau)
        ' Writes one line, XDG_DESKTOP_DIR="…/Bureau" followed by LF, so the program's desktop
        ' path is bureau.
        File.WriteAllText(Path.Combine(maison, ".config", "user-dirs.dirs"), "XDG_DESKTOP_DIR=""" & bureau & """" & vbLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(maison, ".config"))
        Dim reglages = Global.InstallerStudysLyceeV1Seldetix.My.MySettings.Default
        ' The default settings object is shared, so these values persist between tests. Each
        ' constructor writes them again, which also undoes the override in the missing-address
        ' test.
        reglages("adresseInternet") = serveur.Adresse
        reglages("urlStudysVoiceRuntime") = serveur.Adresse & "SpeechPlatformRuntime.msi"
        reglages("urlStudysVoice") = serveur.Adresse & "MSSpeech_TTS_fr-FR_Hortense.msi"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the variable and deleting maison recursively removes everything the test and
        ' the program wrote.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Nothing)
        Directory.Delete(maison, True)
    End Sub

    ''' <summary>
    ''' Answers the modal windows as they open, from a timer on the UI thread: the folder choices
    ''' from Dossiers (Nothing cancels), the dialogs named in Non by their Cancel_Button, the others
    ''' by their OK button, message boxes by OK after noting their text; Actions replace the answer.
    ''' Only the last modal window shown is answered, once each time it is shown. Under Mono the
    ''' folder browser's window is a DialogForm and a message box a MessageBoxForm.
    ''' </summary>
    Private Class Repondeur
        Implements IDisposable

        ''' <summary>
        ''' Vus holds the type name of each modal window answered, in order, and the tests compare
        ''' it with the expected sequence.
        ''' </summary>
        Public ReadOnly Vus As New List(Of String)
        Public ReadOnly Messages As New List(Of String)
        Public ReadOnly Dossiers As New Queue(Of String)
        Public ReadOnly Non As New HashSet(Of String)
        Public ReadOnly Actions As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' At each tick, windows that are no longer visible are dropped from repondus, so a dialog
        ''' instance shown a second time is answered again.
        ''' </summary>
        Private ReadOnly repondus As New HashSet(Of Form)
        ''' <summary>
        ''' The timer is enabled at construction, so answering starts as soon as the Repondeur
        ''' exists. Ticks run on the UI thread, including inside nested ShowDialog loops.
        ''' </summary>
        Private WithEvents minuterie As New System.Windows.Forms.Timer With {.Interval = 30, .Enabled = True}

        Private Shared Function Champ(objet As Object, nom As String) As Object
            ' GetField returns Nothing for an unknown name, so a wrong field name ends in a
            ' NullReferenceException that fails the test.
            Return objet.GetType().GetField(nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objet)
        End Function

        Private Sub Repondre(sender As Object, e As EventArgs) Handles minuterie.Tick
            repondus.RemoveWhere(Function(x) Not x.Visible)
            ' LastOrDefault picks the most recently opened modal window; a message box opened from
            ' a dialog is answered before that dialog.
            Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
            If f Is Nothing OrElse repondus.Contains(f) Then Return
            repondus.Add(f)
            Dim nom As String = f.GetType().Name
            Vus.Add(nom)
            If Actions.ContainsKey(nom) Then
                ' BeginInvoke runs the action after this tick returns, so the action can open its
                ' own modal windows that later ticks answer.
                f.BeginInvoke(Sub() Actions(nom)(f))
            ElseIf nom = "DialogForm" Then
                ' Dequeue throws on an empty queue, so a test must enqueue one entry for each time
                ' the folder browser opens.
                Dim dossier As String = Dossiers.Dequeue()
                If dossier IsNot Nothing Then CType(Champ(f, "owner"), FolderBrowserDialog).SelectedPath = dossier
                ' Setting DialogResult on a modal form ends its ShowDialog with that result.
                f.DialogResult = If(dossier Is Nothing, DialogResult.Cancel, DialogResult.OK)
            ElseIf nom = "MessageBoxForm" Then
                Messages.Add(CStr(Champ(f, "msgbox_text")))
                f.DialogResult = DialogResult.OK
            Else
                ' For example, DialogMessage5 listed in Non gets Cancel_Button, AboutBoxStudys
                ' gets OKButton and every other name gets OK_Button. (0) throws if the button is
                ' missing.
                Dim bouton As String = If(Non.Contains(nom), "Cancel_Button", If(nom = "AboutBoxStudys", "OKButton", "OK_Button"))
                CType(f.Controls.Find(bouton, True)(0), Button).PerformClick()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            minuterie.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' The shared initializer starts the UI thread once, when the class is first used, and every
    ''' test reuses it.
    ''' </summary>
    Private Shared ReadOnly porteur As Control = LancerFilUI()

    ''' <summary>
    ''' One UI thread for all the tests, as the program has: Mono's WindowsFormsSynchronizationContext
    ''' posts the download events to the first thread that made a control.
    ''' </summary>
    Private Shared Function LancerFilUI() As Control
        Dim controle As Control = Nothing
        Dim pret As New ManualResetEvent(False)
        Dim fil As New Thread(
            Sub()
                controle = New Control()
                ' CreateControl gives the control the handle that Invoke needs, and makes it the
                ' first control created on this thread.
                controle.CreateControl()
                pret.Set()
                ' Application.Run without a form keeps the message loop running for the rest of
                ' the process; IsBackground still lets the process exit.
                Application.Run()
            End Sub) With {.IsBackground = True}
        fil.SetApartmentState(ApartmentState.STA)
        fil.Start()
        pret.WaitOne()
        Return controle
    End Function

    ''' <summary>
    ''' Runs the body on the UI thread; every window still open is disposed afterwards, so the next
    ''' test gets new My.Forms default instances.
    ''' </summary>
    Private Shared Sub SurFilUI(corps As Action(Of Repondeur))
        Dim erreur As Exception = Nothing
        ' Invoke blocks until the body and the cleanup have run on the UI thread, so erreur is
        ' final by the check below.
        porteur.Invoke(
            Sub()
                Dim capter As ThreadExceptionEventHandler = Sub(s, e) erreur = If(erreur, e.Exception)
                AddHandler Application.ThreadException, capter
                Try
                    ' Using disposes the Repondeur's timer before the forms are disposed in
                    ' Finally, so no tick answers a window while it is being torn down.
                    Using repondeur As New Repondeur()
                        corps(repondeur)
                    End Using
                Catch ex As Exception
                    erreur = If(erreur, ex)
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    RemoveHandler Application.ThreadException, capter
                End Try
            End Sub)
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString(), erreur)
    End Sub

    Private Shared Function Formes() As Global.InstallerStudysLyceeV1Seldetix.My.MyProject.MyForms
        Return Global.InstallerStudysLyceeV1Seldetix.My.MyProject.Forms
    End Function

    ''' <summary>The launcher, shown as the program starts it.</summary>
    Private Shared Function Lanceur() As Installer_Desinstaller
        Dim l As Installer_Desinstaller = Formes().Installer_Desinstaller
        l.Show()
        Application.DoEvents()
        Return l
    End Function

    ''' <summary>The installer, opened from the launcher's Installer button.</summary>
    Private Shared Function Installateur() As Global.InstallerStudysLyceeV1Seldetix.InstallerStudysLyceeV1Seldetix
        Lanceur().Button1.PerformClick()
        Application.DoEvents()
        Dim f = Formes().InstallerStudysLyceeV1Seldetix
        ' Only one DoEvents runs after the click, so Button1's handler must show the installer
        ' directly for Visible to be true here.
        Assert.True(f.Visible)
        Return f
    End Function

    Private Shared Sub Cliquer(controle As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    Private Function Contenu(ParamArray chemin As String()) As String
        Return File.ReadAllText(Path.Combine(chemin))
    End Function

    <Fact>
    Public Sub InstallationAutomatiqueDepuisInternetGardeNormalEnNormal0EtCopieLeModele()
        ' normal.dotm is seeded with "ancien" so the user's old file can be told apart from
        ' anything the installer writes.
        File.WriteAllText(Path.Combine(templates, "normal.dotm"), "ancien")
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.Word2010.Checked = True
                     f.Installer.PerformClick()
                     ' The whole install runs inside PerformClick: each dialog is shown modally
                     ' and answered by the timer, so Vus is complete when the click returns.
                     Assert.Equal({"DialogMessage2", "DialogMessage4", "DialogMessage3", "DialogMessage9"}, r.Vus)
                 End Sub)
        Assert.Equal("ancien", Contenu(templates, "normal0.dotm"))
        Assert.False(File.Exists(Path.Combine(templates, "normal.dotm")))
        ' The file must hold exactly what the server sent, ending with one LF.
        Assert.Equal("placeholder studys_Lycee2010.dotm" & vbLf, Contenu(templates, "studys_Lycee2010.dotm"))
        Assert.True(File.Exists(Path.Combine(templates, "StudysPlusLycee", "StudysPlusLycee.txt")))
    End Sub

    <Fact>
    Public Sub InstallationALaDemandeEcritLeModeleEtLeRaccourci()
        Dim choisi As String = Path.Combine(maison, "Choisi")
        Directory.CreateDirectory(choisi)
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.Word2013.Checked = True
                     f.Demande.Checked = True
                     r.Dossiers.Enqueue(choisi)
                     f.Installer.PerformClick()
                     ' With Demande checked, the folder browser takes DialogMessage4's place in
                     ' the sequence and the files go to the chosen folder, leaving templates
                     ' without files.
                     Assert.Equal({"DialogMessage2", "DialogForm", "DialogMessage3", "DialogMessage9"}, r.Vus)
                 End Sub)
        Assert.Equal("placeholder studys_Lycee2016.dotm" & vbLf, Contenu(choisi, "studys_Lycee2016.dotm"))
        Assert.True(File.Exists(Path.Combine(choisi, "StudysPlusLycee", "StudysPlusLycee.txt")))
        ' The .lnk on the desktop is read as text and must hold the full path of the copied
        ' template.
        Assert.Equal(Path.Combine(choisi, "studys_Lycee2016.dotm"), Contenu(bureau, "studys_Lycee2016.lnk"))
        Assert.Empty(Directory.GetFiles(templates))
    End Sub

    <Fact>
    Public Sub InstallationDepuisUnDossierLocal()
        Dim local As String = Path.Combine(maison, "Telechargements")
        Directory.CreateDirectory(local)
        ' The archive is copied from the server's folder, so the local folder holds the same zip
        ' that a download would give.
        File.Copy(Path.Combine(serveur.Dossier, "studys_lycee2010sv.zip"), Path.Combine(local, "studys_lycee2010sv.zip"))
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.Word2010.Checked = True
                     f.SVOui.Checked = True
                     f.RechercheLocale.Checked = True
                     r.Dossiers.Enqueue(local)
                     ' Answering DialogMessage5 with Cancel declines the voice step, so only one
                     ' folder choice is consumed.
                     r.Non.Add("DialogMessage5")
                     f.Installer.PerformClick()
                     Assert.Equal({"DialogForm", "DialogMessage4", "DialogMessage3", "DialogMessage5", "DialogMessage9"}, r.Vus)
                 End Sub)
        Assert.Equal("placeholder studys_Lycee2010SV.dotm" & vbLf, Contenu(templates, "studys_Lycee2010SV.dotm"))
        Assert.True(File.Exists(Path.Combine(templates, "StudysPlusLycee", "StudysPlusLycee.txt")))
        ' The folder extracted from the archive must not remain next to the zip.
        Assert.False(Directory.Exists(Path.Combine(local, "studys_lycee2010sv")))
    End Sub

    <Fact>
    Public Sub TelechargementsDeLaVoixDansLeDossierChoisi()
        Dim choisi As String = Path.Combine(maison, "Voix")
        Directory.CreateDirectory(choisi)
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.Word2013.Checked = True
                     f.SVOui.Checked = True
                     r.Dossiers.Enqueue(choisi)
                     f.Installer.PerformClick()
                     ' Accepting DialogMessage5 leads to the folder browser, which takes the
                     ' queued folder, and then to three more dialogs before the last one.
                     Assert.Equal({"DialogMessage2", "DialogMessage4", "DialogMessage3", "DialogMessage5", "DialogForm",
                                   "DialogMessage6", "DialogMessage7", "DialogMessage8", "DialogMessage9"}, r.Vus)
                 End Sub)
        Assert.Equal("placeholder studys_Lycee2016SV.dotm" & vbLf, Contenu(templates, "studys_Lycee2016SV.dotm"))
        Assert.Equal("placeholder SpeechPlatformRuntime.msi" & vbLf, Contenu(choisi, "SpeechPlatformRuntime.msi"))
        Assert.Equal("placeholder MSSpeech_TTS_fr-FR_Hortense.msi" & vbLf, Contenu(choisi, "MSSpeech_TTS_fr-FR_Hortense.msi"))
    End Sub

    <Fact>
    Public Sub DesinstallationRestaureNormal()
        File.WriteAllText(Path.Combine(templates, "normal0.dotm"), "ancien")
        File.WriteAllText(Path.Combine(templates, "normal.dotm"), "studys")
        Directory.CreateDirectory(Path.Combine(templates, "StudysPlusLycee"))
        SurFilUI(Sub(r)
                     ' DesinstallerStudys opens modally from the launcher. Its action clicks the
                     ' uninstall button and then closes the window, so the launcher's ShowDialog
                     ' returns.
                     r.Actions("DesinstallerStudys") = Sub(d)
                                                           CType(d, DesinstallerStudys).Installer.PerformClick()
                                                           d.Close()
                                                       End Sub
                     Lanceur().Button2.PerformClick()
                     Assert.Equal({"DialogMessage1Desinstalle", "DesinstallerStudys", "DialogMessage4", "DialogFinDesinstaller"}, r.Vus)
                 End Sub)
        ' The content saved in normal0.dotm goes back into normal.dotm.
        Assert.Equal("ancien", Contenu(templates, "normal.dotm"))
        Assert.False(File.Exists(Path.Combine(templates, "normal0.dotm")))
        Assert.False(Directory.Exists(Path.Combine(templates, "StudysPlusLycee")))
    End Sub

    <Fact>
    Public Sub DesinstallationSansNormal0DemandeAvantDeSupprimer()
        File.WriteAllText(Path.Combine(templates, "normal.dotm"), "studys")
        Directory.CreateDirectory(Path.Combine(templates, "StudysPlusLycee"))
        SurFilUI(Sub(r)
                     ' Shown non-modally and directly, so no action is needed; only the dialogs it
                     ' opens get answered.
                     Dim d = Formes().DesinstallerStudys
                     d.Show()
                     ' Refusing DialogMessage10 must leave both the file and the folder in place;
                     ' clearing Non makes the second click accept it.
                     r.Non.Add("DialogMessage10")
                     d.Installer.PerformClick()
                     Assert.True(File.Exists(Path.Combine(templates, "normal.dotm")))
                     Assert.True(Directory.Exists(Path.Combine(templates, "StudysPlusLycee")))
                     r.Non.Clear()
                     d.Installer.PerformClick()
                     ' DialogMessage1Desinstalle comes once, on Show. Each click gives
                     ' DialogMessage4 and then DialogMessage10, and only the accepted pass reaches
                     ' DialogFinDesinstaller.
                     Assert.Equal({"DialogMessage1Desinstalle", "DialogMessage4", "DialogMessage10", "DialogMessage4", "DialogMessage10", "DialogFinDesinstaller"}, r.Vus)
                 End Sub)
        Assert.False(File.Exists(Path.Combine(templates, "normal.dotm")))
        Assert.False(Directory.Exists(Path.Combine(templates, "StudysPlusLycee")))
    End Sub

    <Fact>
    Public Sub AideEtAProposSOuvrent()
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     For Each aide In {f.Aide1, f.Aide2, f.Aide3, f.Aide4}
                         aide.PerformClick()
                     Next
                     ' Cliquer raises Click on the picture, which opens the about box.
                     Cliquer(f.PictureBox1)
                     Dim d = Formes().DesinstallerStudys
                     d.Show()
                     d.Aide1.PerformClick()
                     Assert.Equal({"DialogAide1", "DialogAide2", "DialogAide3", "DialogAide4", "AboutBoxStudys", "DialogMessage1Desinstalle", "DialogAideDesinstaller"}, r.Vus)
                 End Sub)
        Dim programme As Assembly = GetType(AboutBoxStudys).Assembly
        ' Checks the company attribute of the assembly that holds the about box.
        Assert.Equal("Exemple Éditions", programme.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company)
    End Sub

    <Fact>
    Public Sub ChoixDuDossierAnnuleArreteLInstallation()
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.RechercheLocale.Checked = True
                     ' Nothing in Dossiers cancels the folder browser, and the message box the
                     ' program then shows is recorded in Messages.
                     r.Dossiers.Enqueue(Nothing)
                     f.Installer.PerformClick()
                     Assert.Equal({"Arrêt de l'installation"}, r.Messages)
                 End Sub)
        Assert.Empty(Directory.GetFileSystemEntries(templates))
    End Sub

    <Fact>
    Public Sub AdresseAbsenteDuServeurDonneLErreurDeTelechargement()
        ' Set after the constructor, so only this test points at a path where the server has no
        ' files.
        Global.InstallerStudysLyceeV1Seldetix.My.MySettings.Default("adresseInternet") = serveur.Adresse & "absent/"
        SurFilUI(Sub(r)
                     Dim f = Installateur()
                     f.Installer.PerformClick()
                     Assert.Single(r.Messages)
                     Assert.StartsWith("Une erreur est survenue lors du téléchargement", r.Messages(0))
                     ' No DialogMessage2 means the run stopped at the download error, and
                     ' templates stays empty.
                     Assert.DoesNotContain("DialogMessage2", r.Vus)
                 End Sub)
        Assert.Empty(Directory.GetFileSystemEntries(templates))
    End Sub
End Class
