Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit
Imports Installeur = InstallerStudysV3Seldetix.InstallerStudysV3Seldetix

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the installer, run through its buttons against the stand-in download server,
''' with the user's folders under a temporary HOME and every dialog answered by the test.
''' </summary>
Public Class InstallerStudysV3SeldetixTests
    Implements IClassFixture(Of ServeurTelechargement), IDisposable

    Private ReadOnly serveur As ServeurTelechargement
    ''' <summary>
    ''' A new random HOME for each test instance. Only the Desktop folder is created, so tests can
    ''' assert that STARTUP was never made when an install stops early.
    ''' </summary>
    Private ReadOnly accueil As String = Path.Combine(Path.GetTempPath(), "studys5_" & Path.GetRandomFileName())
    Private ReadOnly startup As String = Path.Combine(accueil, ".config", "Microsoft", "Word", "STARTUP")
    Private ReadOnly modeles As String = Path.Combine(accueil, ".config", "Microsoft", "Templates")
    Private ReadOnly bureau As String = Path.Combine(accueil, "Desktop")

    ''' <summary>The dialogs in the order they opened: a form's class name, "Dossier" for a folder choice, a message box's text.</summary>
    Private ReadOnly vus As New List(Of String)

    Public Sub New(serveur As ServeurTelechargement)
        Me.serveur = serveur
        Directory.CreateDirectory(bureau)
        ' HOME, XDG_CONFIG_HOME and XDG_DESKTOP_DIR together send every folder the installer
        ' resolves (STARTUP, Templates, Desktop) under the temporary home.
        Environment.SetEnvironmentVariable("HOME", accueil)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(accueil, ".config"))
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", bureau)
        Dim reglages = Global.InstallerStudysV3Seldetix.My.MySettings.Default
        reglages("URL") = serveur.Adresse
        ' The concatenations expect Adresse to end with a slash. The constructor runs before every
        ' test, so a test that overrides URL or urlFrStu affects only itself.
        reglages("urlSpeechRuntime") = serveur.Adresse & "SpeechPlatformRuntime.msi"
        reglages("urlFrStu") = serveur.Adresse & "MSSpeech_TTS_fr-FR_Hortense.msi"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(accueil, True)
        ' The program's Temp folder beside the executable is removed only if a test left it
        ' behind, so the next test starts without it.
        If Directory.Exists(DossierTemp()) Then Directory.Delete(DossierTemp(), True)
    End Sub

    ''' <summary>
    ''' One STA thread runs the forms of every test: Mono posts WebClient's events to the thread
    ''' that first made a WinForms synchronization context, so a later thread would wait forever.
    ''' </summary>
    Private Shared ReadOnly travaux As New Concurrent.BlockingCollection(Of Action)

    ''' <summary>
    ''' Runs every job on one thread for the whole run. IsBackground lets the process exit while the
    ''' thread still waits on the queue.
    ''' </summary>
    Shared Sub New()
        Dim fil As New Thread(Sub()
                                  For Each travail As Action In travaux.GetConsumingEnumerable()
                                      travail()
                                  Next
                              End Sub) With {.IsBackground = True}
        fil.SetApartmentState(ApartmentState.STA)
        fil.Start()
    End Sub

    ''' <summary>
    ''' Shows the installer on the UI thread, ticks the named radio buttons, then runs the action
    ''' while a timer answers each dialog that opens: folder choices take the next of
    ''' <paramref name="dossiers"/> (Nothing cancels), the dialogs named in <paramref name="refus"/>
    ''' get Cancel, every other one OK.
    ''' </summary>
    Private Sub Executer(choix As String(), action As Action(Of Installeur), Optional dossiers As String() = Nothing, Optional refus As String() = Nothing)
        ' Folder answers are consumed in order, one for each folder dialog. A folder dialog beyond
        ' the given list makes Dequeue throw.
        Dim reponses As New Queue(Of String)(If(dossiers, {}))
        Dim erreur As Exception = Nothing
        Dim fini As New ManualResetEventSlim()
        travaux.Add(
            Sub()
                ' Each run makes its own installer instance rather than using a shared default
                ' one, and disposes it at the end.
                Dim f As New Installeur()
                Dim traites As New HashSet(Of Form)
                Dim minuteur As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler minuteur.Tick,
                    Sub()
                        ' The loop walks a copy of OpenForms because answering a dialog closes it,
                        ' which changes the collection.
                        For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                            ' The main form is never answered. Hidden forms leave the set so that
                            ' a reused dialog shown again is answered again.
                            If d Is f OrElse Not d.Visible Then
                                traites.Remove(d)
                                Continue For
                            End If
                            If Not traites.Add(d) Then Continue For
                            Dim reponse As DialogResult = DialogResult.OK
                            Select Case d.GetType().Name
                                Case "DialogForm"
                                    vus.Add("Dossier")
                                    Dim dossier As String = reponses.Dequeue()
                                    ' A Nothing entry cancels the folder choice. Otherwise
                                    ' SelectedPath is set on the installer's own
                                    ' FolderBrowserDialog1 before OK, so the program reads that
                                    ' path once ShowDialog returns.
                                    If dossier Is Nothing Then reponse = DialogResult.Cancel Else f.FolderBrowserDialog1.SelectedPath = dossier
                                Case "MessageBoxForm"
                                    ' The message text is kept in a non-public field of the
                                    ' message box's form, so reflection is used to read it. That
                                    ' text is what the tests compare.
                                    vus.Add(CStr(d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)))
                                Case Else
                                    vus.Add(d.GetType().Name)
                                    ' Only form classes listed in refus get Cancel. Message boxes
                                    ' always get OK.
                                    If refus IsNot Nothing AndAlso refus.Contains(d.GetType().Name) Then reponse = DialogResult.Cancel
                            End Select
                            d.DialogResult = reponse
                        Next
                    End Sub
                Try
                    f.Show()
                    For Each nom As String In choix
                        ' Find searches nested containers. A name that matches no control leaves
                        ' an empty array, so the indexer throws, and that exception is caught
                        ' below and rethrown on the test thread.
                        CType(f.Controls.Find(nom, True)(0), RadioButton).Checked = True
                    Next
                    Application.DoEvents()
                    ' The timer only starts once the radio buttons are set, so no dialog can be
                    ' answered before the action runs.
                    minuteur.Start()
                    action(f)
                Catch ex As Exception
                    erreur = ex
                Finally
                    minuteur.Dispose()
                    f.Dispose()
                    fini.Set()
                End Try
            End Sub)
        ' The timeout message lists the dialogs seen so far in order, to show which one stalled.
        If Not fini.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("dialogues vus : " & String.Join(", ", vus))
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString(), erreur)
    End Sub

    Private Sub Installer(choix As String(), Optional dossiers As String() = Nothing, Optional refus As String() = Nothing)
        Executer(choix, Sub(f) f.Installer.PerformClick(), dossiers, refus)
    End Sub

    Private Shared Sub Cliquer(controle As Control)
        ' PictureBox has no PerformClick, so the protected OnClick is invoked through reflection.
        ' This raises Click the way a real click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    Private Shared Function DossierTemp() As String
        ' The installer's working folder beside the executable. Several tests assert that it no
        ' longer exists once an install finishes or stops.
        Return Path.Combine(Application.StartupPath, "Temp")
    End Function

    <Fact>
    Public Sub InstallationAutomatiqueCollege2016DepuisInternet()
        ' Choosing Word 2013 is expected to install the 2016 template: the STARTUP file must hold
        ' the placeholder studys_college2016.dotm.
        Installer({"College", "Word2013", "Automatique", "RechercheInternet"})

        Assert.Equal({"DialogMessage2", "DialogMessage3", "DialogMessage9"}, vus)
        Assert.Equal("placeholder studys_college2016.dotm" & vbLf, File.ReadAllText(Path.Combine(startup, "studys_template.dotm")))
        Assert.True(File.Exists(Path.Combine(modeles, "StudysPlus", "StudysPlus.txt")))
        Assert.False(Directory.Exists(DossierTemp()))
    End Sub

    <Fact>
    Public Sub InstallationALaDemandeEcritLeModeleEtLeRaccourci()
        Dim cible As String = Path.Combine(accueil, "Studys")
        Directory.CreateDirectory(cible)

        ' The Demande mode asks for a folder right after DialogMessage2. The template and the
        ' StudysPlus folder go there, and nothing is written to STARTUP.
        Installer({"EnfantPrimaire", "Word2010", "Demande", "RechercheInternet"}, {cible})

        Assert.Equal({"DialogMessage2", "Dossier", "DialogMessage3", "DialogMessage9"}, vus)
        Assert.True(File.Exists(Path.Combine(cible, "studys_primaire2010.dotm")))
        Assert.True(File.Exists(Path.Combine(cible, "StudysPlus", "StudysPlus.txt")))
        ' The desktop .lnk is checked by reading its text, which must equal the full path of the
        ' installed template.
        Assert.Equal(Path.Combine(cible, "studys_primaire2010.dotm"), File.ReadAllText(Path.Combine(bureau, "studys_primaire2010.lnk")))
        Assert.False(Directory.Exists(startup))
    End Sub

    <Fact>
    Public Sub InstallationDepuisUnDossierLocal()
        Dim local As String = Path.Combine(accueil, "Telechargements")
        Directory.CreateDirectory(local)
        ' Only the archive sits in the local folder. The installer must extract it, install it,
        ' and remove the studys_adaptateur2010 folder it extracted.
        File.Copy(Path.Combine(serveur.Dossier, "studys_adaptateur2010.zip"), Path.Combine(local, "studys_adaptateur2010.zip"))

        Installer({"Adaptateur", "Word2010", "Automatique", "RechercheLocale"}, {local})

        ' With a local search the folder choice comes first and DialogMessage2 never appears.
        Assert.Equal({"Dossier", "DialogMessage3", "DialogMessage9"}, vus)
        Assert.Equal("placeholder studys_adaptateur2010.dotm" & vbLf, File.ReadAllText(Path.Combine(startup, "studys_template.dotm")))
        Assert.True(File.Exists(Path.Combine(modeles, "StudysPlus", "StudysPlus.txt")))
        Assert.False(Directory.Exists(Path.Combine(local, "studys_adaptateur2010")))
    End Sub

    <Fact>
    Public Sub VersionVocaleTelechargeLesDeuxMsiDansLeDossierChoisi()
        Dim voix As String = Path.Combine(accueil, "Voix")
        Directory.CreateDirectory(voix)

        Installer({"EnfantPrimaireSV", "Word2013", "Automatique", "RechercheInternet"}, {voix})

        ' The voice variant adds DialogMessage5, a folder choice, and DialogMessage6 to 8. Both
        ' .msi files are downloaded into the chosen folder, and for Word 2013 the template is
        ' primaire2016SV.
        Assert.Equal({"DialogMessage2", "DialogMessage3", "DialogMessage5", "Dossier", "DialogMessage6", "DialogMessage7", "DialogMessage8", "DialogMessage9"}, vus)
        Assert.Equal("placeholder studys_primaire2016SV.dotm" & vbLf, File.ReadAllText(Path.Combine(startup, "studys_template.dotm")))
        Assert.Equal("placeholder SpeechPlatformRuntime.msi" & vbLf, File.ReadAllText(Path.Combine(voix, "SpeechPlatformRuntime.msi")))
        Assert.Equal("placeholder MSSpeech_TTS_fr-FR_Hortense.msi" & vbLf, File.ReadAllText(Path.Combine(voix, "MSSpeech_TTS_fr-FR_Hortense.msi")))
    End Sub

    <Fact>
    Public Sub VersionVocaleRefuseeLaisseLeDossierSansMsi()
        Dim voix As String = Path.Combine(accueil, "Voix")
        Directory.CreateDirectory(voix)

        ' Cancelling DialogMessage6 and DialogMessage7 leaves the order of dialogs unchanged but
        ' downloads neither .msi.
        Installer({"CollegeSV", "Word2010", "Automatique", "RechercheInternet"}, {voix}, {"DialogMessage6", "DialogMessage7"})

        Assert.Equal({"DialogMessage2", "DialogMessage3", "DialogMessage5", "Dossier", "DialogMessage6", "DialogMessage7", "DialogMessage8", "DialogMessage9"}, vus)
        Assert.Equal("placeholder studys_college2010SV.dotm" & vbLf, File.ReadAllText(Path.Combine(startup, "studys_template.dotm")))
        Assert.Empty(Directory.GetFiles(voix))
    End Sub

    <Fact>
    Public Sub MsiAbsentDuServeurNeLaissePasDeFichierDansLeDossierChoisi()
        Dim voix As String = Path.Combine(accueil, "Voix")
        Directory.CreateDirectory(voix)
        ' Points one .msi at a path the server does not have. The last dialog must be the download
        ' error, and no file, not even a partial one, may remain in the chosen folder.
        Global.InstallerStudysV3Seldetix.My.MySettings.Default("urlFrStu") = serveur.Adresse & "absent/MSSpeech_TTS_fr-FR_Hortense.msi"

        Installer({"CollegeSV", "Word2013", "Automatique", "RechercheInternet"}, {voix}, {"DialogMessage6"})

        Assert.StartsWith("Une erreur est survenue lors du téléchargement", vus.Last())
        Assert.Empty(Directory.GetFiles(voix))
    End Sub

    <Fact>
    Public Sub AideOuvreLesQuatreExplications()
        Executer({}, Sub(f)
                         ' Each PerformClick blocks in ShowDialog until the timer answers, so the
                         ' four help dialogs are recorded strictly in order.
                         For Each aide As Button In {f.Aide1, f.Aide2, f.Aide3, f.Aide4}
                             aide.PerformClick()
                         Next
                     End Sub)

        Assert.Equal({"DialogAide1", "DialogAide2", "DialogAide3", "DialogAide4"}, vus)
    End Sub

    <Fact>
    Public Sub AProposOuvreLaBoiteAboutBoxStudys()
        Executer({}, Sub(f) Cliquer(f.PictureBox1))

        Assert.Equal({"AboutBoxStudys"}, vus)
    End Sub

    <Fact>
    Public Sub VersionVocalePourWord2007EstRefusee()
        ' Voice plus Word 2007 is refused with a single message, before any download: neither
        ' STARTUP nor Temp is created.
        Installer({"CollegeSV", "Word2007", "Automatique", "RechercheInternet"})

        Assert.Equal({"Il n'y a pas de version avec synthèse vocale pour Word 2007. Arrêt de l'installation"}, vus)
        Assert.False(Directory.Exists(startup))
        Assert.False(Directory.Exists(DossierTemp()))
    End Sub

    <Fact>
    Public Sub ChoixDuDossierLocalAnnuleArreteLInstallation()
        ' The single Nothing answer cancels the local folder choice, and the installer then shows
        ' its stop message.
        Installer({"College", "Word2010", "Automatique", "RechercheLocale"}, {Nothing})

        Assert.Equal({"Dossier", "Arrêt de l'installation"}, vus)
        Assert.False(Directory.Exists(startup))
        Assert.False(Directory.Exists(DossierTemp()))
    End Sub

    <Fact>
    Public Sub AdresseAbsenteDuServeurDonneLErreurDeTelechargement()
        ' With a missing base address, the download error is the only dialog and DialogMessage2
        ' never appears. The template download therefore fails before that message would be shown.
        Global.InstallerStudysV3Seldetix.My.MySettings.Default("URL") = serveur.Adresse & "absent/"

        Installer({"College", "Word2010", "Automatique", "RechercheInternet"})

        Assert.Single(vus)
        Assert.StartsWith("Une erreur est survenue lors du téléchargement", vus(0))
        Assert.False(Directory.Exists(startup))
    End Sub
End Class
