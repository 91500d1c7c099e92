Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports InstallerStudysLyceeV3Seldetix
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The launcher's two buttons, through 004's own program, against the stand-in download server,
''' with the user's folders under a temporary home and every modal window answered by the test.
''' </summary>
Public Class LanceurTests
    Implements IClassFixture(Of ServeurTelechargement), IDisposable

    Private ReadOnly maison As String = Path.Combine(Path.GetTempPath(), "studys4_" & Path.GetRandomFileName())
    Private ReadOnly templates As String = Path.Combine(maison, ".config", "Microsoft", "Templates")
    Private ReadOnly vus As New List(Of String)

    ''' <summary>
    ''' Each test builds a fresh instance of this class, and so gets its own random temporary home.
    ''' The constructor points XDG_CONFIG_HOME at that home's .config folder, which is where the
    ''' program under test writes Word's STARTUP and Templates folders. It also points the
    ''' launcher's URL setting at the shared loopback server.
    ''' </summary>
    Public Sub New(serveur As ServeurTelechargement)
        Directory.CreateDirectory(templates)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(maison, ".config"))
        ' My.MySettings.Default is one object for the whole process, so this address stays in
        ' force for every later test until something overwrites it.
        Global.InstallerStudysLyceeV3Seldetix.My.MySettings.Default("URL") = serveur.Adresse
    End Sub

    ''' <summary>
    ''' Clearing the variable and deleting the whole home recursively leaves no folder behind for
    ''' the next test, which gets a new random home anyway.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Nothing)
        Directory.Delete(maison, True)
    End Sub

    ''' <summary>One UI thread for every test: Mono hands WebClient's events to the first thread that used WinForms.</summary>
    Private Shared ReadOnly travaux As New Concurrent.BlockingCollection(Of Action)

    ''' <summary>
    ''' This queue is consumed for as long as the process runs. IsBackground lets the test host exit
    ''' while the loop still waits for work. Tests are serialised by the assembly attribute, so only
    ''' one job runs on the thread at a time.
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
    ''' Runs the body on the UI thread while a timer answers the last modal window shown, once each
    ''' time it is shown: by the action named for it, or else OK.
    ''' </summary>
    Private Sub SurFilUI(corps As Action, Optional actions As Dictionary(Of String, Action(Of Form)) = Nothing)
        ' Both values are written on the UI thread and read here once fini has been set, so the UI
        ' thread's exception surfaces on the test thread.
        Dim erreur As Exception = Nothing
        Dim fini As New ManualResetEventSlim()
        travaux.Add(
            Sub()
                ' Holds the forms already answered while they stay visible. A form only gets a new
                ' answer after it has been hidden and shown again.
                Dim repondus As New HashSet(Of Form)
                Dim minuterie As New Windows.Forms.Timer With {.Interval = 30}
                AddHandler minuterie.Tick,
                    Sub()
                        ' Dropping hidden forms is what lets the same default instance be answered
                        ' again when it is shown a second time.
                        repondus.RemoveWhere(Function(x) Not x.Visible)
                        ' Only modal forms are answered. Non-modal windows such as the launcher or
                        ' the V3 installer are never touched or recorded.
                        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
                        If f Is Nothing OrElse Not repondus.Add(f) Then Return
                        vus.Add(f.GetType().Name)
                        If actions IsNot Nothing AndAlso actions.ContainsKey(f.GetType().Name) Then
                            ' BeginInvoke runs the action after this tick returns. A click inside
                            ' the action that opens further modal dialogs therefore does not run
                            ' inside the timer's handler.
                            f.BeginInvoke(Sub() actions(f.GetType().Name)(f))
                        Else
                            f.DialogResult = DialogResult.OK
                        End If
                    End Sub
                Try
                    minuterie.Start()
                    ' When the body calls ShowDialog, a modal message loop runs on this thread.
                    ' That loop keeps the timer ticking, which is how dialogs get answered while
                    ' the body is blocked.
                    corps()
                Catch ex As Exception
                    erreur = ex
                Finally
                    minuterie.Dispose()
                    ' Disposing every open form makes the My.Forms default instances come back as
                    ' new objects in the next test, instead of carrying over state.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    fini.Set()
                End Try
            End Sub)
        ' If some dialog is never answered, the error lists the dialogs answered so far, which
        ' shows where the run stalled.
        If Not fini.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException(String.Join(", ", vus))
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString(), erreur)
    End Sub

    ''' <summary>
    ''' Uses the My.Forms default instance of the launcher. DoEvents processes the messages that
    ''' Show posted before the test clicks a button.
    ''' </summary>
    Private Shared Function Lanceur() As Installer_Desinstaller
        Dim l As Installer_Desinstaller = Global.InstallerStudysLyceeV3Seldetix.My.MyProject.Forms.Installer_Desinstaller
        l.Show()
        Application.DoEvents()
        Return l
    End Function

    <Fact>
    Public Sub InstallerOuvreLInstallateurV3QuiInstalleDansStartup()
        ' Button1 is expected to open the V3 installer non-modally. The test then picks College,
        ' Word 2010, automatic and internet search, and clicks Installer.
        SurFilUI(Sub()
                     Lanceur().Button1.PerformClick()
                     Dim f As Global.InstallerStudysLyceeV3Seldetix.InstallerStudysV3Seldetix = Global.InstallerStudysLyceeV3Seldetix.My.MyProject.Forms.InstallerStudysV3Seldetix
                     Assert.True(f.Visible)
                     Assert.False(f.Modal)
                     f.College.Checked = True
                     f.Word2010.Checked = True
                     f.Automatique.Checked = True
                     f.RechercheInternet.Checked = True
                     f.Installer.PerformClick()
                 End Sub)
        ' Only the three modal messages appear here, because the installer form is not modal. For
        ' Word 2010 the downloaded placeholder studys_college2010.dotm is installed as
        ' studys_template.dotm.
        Assert.Equal({"DialogMessage2", "DialogMessage3", "DialogMessage9"}, vus)
        Assert.Equal("placeholder studys_college2010.dotm" & vbLf, File.ReadAllText(Path.Combine(maison, ".config", "Microsoft", "Word", "STARTUP", "studys_template.dotm")))
        Assert.True(File.Exists(Path.Combine(templates, "StudysPlus", "StudysPlus.txt")))
    End Sub

    <Fact>
    Public Sub DesinstallerOuvreLeDesinstalleurModalQuiRestaureNormal()
        ' Sets up the state an uninstall expects. normal0.dotm holds the old normal template,
        ' normal.dotm holds the installed one, and a StudysPlusLycee folder is present.
        File.WriteAllText(Path.Combine(templates, "normal0.dotm"), "ancien")
        File.WriteAllText(Path.Combine(templates, "normal.dotm"), "studys")
        Directory.CreateDirectory(Path.Combine(templates, "StudysPlusLycee"))
        Dim actions As New Dictionary(Of String, Action(Of Form)) From {
            {"DesinstallerStudys", Sub(d)
                                       ' Clicking the dialog's Installer button shows
                                       ' DialogMessage4 and DialogFinDesinstaller, which the timer
                                       ' answers in that order. Close then ends the
                                       ' DesinstallerStudys modal loop.
                                       CType(d, DesinstallerStudys).Installer.PerformClick()
                                       d.Close()
                                   End Sub}}
        SurFilUI(Sub() Lanceur().Button2.PerformClick(), actions)
        Assert.Equal({"DialogMessage1Desinstalle", "DesinstallerStudys", "DialogMessage4", "DialogFinDesinstaller"}, vus)
        ' A successful uninstall copies normal0.dotm's content back over normal.dotm and deletes
        ' StudysPlusLycee.
        Assert.Equal("ancien", File.ReadAllText(Path.Combine(templates, "normal.dotm")))
        Assert.False(Directory.Exists(Path.Combine(templates, "StudysPlusLycee")))
    End Sub
End Class
