Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports WordSyllabes
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The add-in's colour preferences, run as the Word host stand-in runs them: ThisAddIn starts,
''' PreferenceS is shown modally and the test acts on it as a user would, ThisAddIn shuts down.
''' The saved file goes to a temporary application-data folder (Mono reads XDG_CONFIG_HOME).
''' </summary>
Public Class PreferencesTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own empty folder; it
    ''' becomes XDG_CONFIG_HOME, under which Mono's ApplicationData resolves, so the preferences
    ''' file lands in dossier/WordSyllabes/Preferences.txt.
    ''' </summary>
    Private ReadOnly dossier As String = Path.Combine(Path.GetTempPath(), "WordSyllabes.Tests." & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Kept so Dispose can put the variable back; if it was unset this is Nothing, and setting
    ''' Nothing removes the variable again.
    ''' </summary>
    Private ReadOnly ancienDossier As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Public Sub New()
        ' This must run before any ThisAddIn is built, because ThisAddIn computes its file path in
        ' a field initializer when it is constructed.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dossier)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ancienDossier)
        ' The folder exists only if some session saved, since start-up and Annuler create nothing.
        If Directory.Exists(dossier) Then Directory.Delete(dossier, True)
    End Sub

    ''' <summary>
    ''' One run of the host: start-up, the dialog shown modally while pendant acts on it (it must
    ''' end with OK or Annuler), shut-down.
    ''' </summary>
    Private Shared Sub Session(pendant As Action(Of PreferenceS))
        ' Each session builds a new add-in, so start-up reads the file afresh, or sets the
        ' defaults when the file is missing.
        Dim complement As New ThisAddIn()
        complement.ThisAddIn_Startup()
        Dim dialogue As New PreferenceS()
        Dim erreur As Exception = Nothing
        ' This is the Windows Forms timer: its Tick runs on this thread from the message loop that
        ' ShowDialog pumps, so pendant acts on the open dialog about 50 ms after it appears.
        Dim minuterie As New Timer With {.Interval = 50}
        AddHandler minuterie.Tick,
            Sub()
                ' The timer is stopped first so pendant runs only once, even while colour dialogs
                ' it opens pump further ticks.
                minuterie.Stop()
                Try
                    pendant(dialogue)
                Catch ex As Exception
                    erreur = ex
                    ' If pendant fails, hiding the dialog ends ShowDialog, so the test fails
                    ' instead of waiting forever in the modal loop.
                    dialogue.Hide()
                End Try
            End Sub
        minuterie.Start()
        ' This blocks until pendant closes the dialog with OK, Annuler or Hide.
        dialogue.ShowDialog()
        complement.ThisAddIn_Shutdown()
        minuterie.Dispose()
        dialogue.Dispose()
        ' The failure is rethrown only after cleanup and outside the message loop; the message
        ' carries the full inner trace.
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString(), erreur)
    End Sub

    ''' <summary>
    ''' The order is Syllabe1, Syllabe2, Muettes, the same order as the saved file and Defauts.
    ''' </summary>
    Private Shared Function Pastilles(dialogue As PreferenceS) As Integer()
        Return {dialogue.CouleurSyllabe1.BackColor.ToArgb(), dialogue.CouleurSyllabe2.BackColor.ToArgb(), dialogue.CouleurMuettes.BackColor.ToArgb()}
    End Function

    ''' <summary>
    ''' These are the three colours that parametreParDefaut sets.
    ''' </summary>
    Private Shared ReadOnly Defauts As Integer() = {Color.Blue.ToArgb(), Color.Red.ToArgb(), Color.LightGray.ToArgb()}

    ''' <summary>Reaches a control's protected click, as the mouse would.</summary>
    Private Class Souris
        Inherits Control
        ''' <summary>
        ''' InvokeOnClick is protected, so only an instance of a Control subclass can call it on
        ''' another control; it raises cible's Click event without a mouse.
        ''' </summary>
        Public Sub Cliquer(cible As Control)
            InvokeOnClick(cible, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Clicks the swatch and answers the colour dialog it opens: picks its base colour number n
    ''' then OK, or cancels when n is -1. Returns the colour picked.
    ''' </summary>
    Private Shared Function ChoisirCouleur(pastille As Button, n As Integer) As Color
        ' If the choice is cancelled this stays Color.Empty.
        Dim choisie As Color = Color.Empty
        Dim vue As Boolean = False
        ' The timer is started before the click, because the click does not return while the
        ' colour dialog it opens is modal; the ticks pumped by that dialog's loop find it and
        ' answer it.
        Dim minuterie As New Timer With {.Interval = 50}
        AddHandler minuterie.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    ' The colour dialog is recognised by a child control whose type is named
                    ' BaseColorControl, and any form without one, such as PreferenceS, is skipped.
                    Dim palette = f.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.GetType().Name = "BaseColorControl")
                    If palette Is Nothing Then Continue For
                    minuterie.Stop()
                    vue = True
                    Dim boutons = f.Controls.OfType(Of Button)()
                    If n < 0 Then
                        boutons.First(Function(b) b.Text = "Cancel").PerformClick()
                    Else
                        ' This is declared Object so InternalColor can be read by late binding; n
                        ' counts the palette's child controls in order.
                        Dim petite As Object = palette.Controls(n)
                        Call New Souris().Cliquer(CType(petite, Control))
                        choisie = CType(petite.InternalColor, Color)
                        boutons.First(Function(b) b.Text = "OK").PerformClick()
                    End If
                    ' The timer is already stopped, so no later tick answers another dialog.
                    Return
                Next
            End Sub
        minuterie.Start()
        pastille.PerformClick()
        minuterie.Dispose()
        Assert.True(vue, "the swatch opened no colour dialog")
        Return choisie
    End Function

    <Fact>
    Public Sub PremierDemarrage_SansFichier_MontreLesCouleursParDefaut()
        Dim vues As Integer() = Nothing
        Session(Sub(d)
                    vues = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        ' Nothing has been saved in this fresh folder yet, so start-up fell back to the defaults.
        Assert.Equal(Defauts, vues)
        Assert.False(Directory.Exists(dossier), "nothing is saved without OK")
    End Sub

    <Fact>
    Public Sub Pastille_PrendLaCouleurChoisie_EtGardeLaSienneSiLeChoixEstAnnule()
        Dim choisies As New List(Of Integer), apres As Integer() = Nothing, apresAnnulation As Integer() = Nothing
        Session(Sub(d)
                    ' Each swatch must show exactly the colour it returned; base colours 3, 12 and
                    ' 20 are used here.
                    choisies.Add(ChoisirCouleur(d.CouleurSyllabe1, 3).ToArgb())
                    choisies.Add(ChoisirCouleur(d.CouleurSyllabe2, 12).ToArgb())
                    choisies.Add(ChoisirCouleur(d.CouleurMuettes, 20).ToArgb())
                    apres = Pastilles(d)
                    ChoisirCouleur(d.CouleurSyllabe1, -1)
                    ChoisirCouleur(d.CouleurSyllabe2, -1)
                    ChoisirCouleur(d.CouleurMuettes, -1)
                    apresAnnulation = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        Assert.Equal(choisies.ToArray(), apres)
        ' This guards against the picks matching the defaults, which would prove nothing.
        Assert.NotEqual(Defauts, apres)
        ' Cancelling the colour dialog must leave every swatch as it was.
        Assert.Equal(apres, apresAnnulation)
    End Sub

    <Fact>
    Public Sub OK_EnregistreLesCouleurs_EtLeDemarrageSuivantLesMontre()
        Dim choisies As Integer() = Nothing, vues As Integer() = Nothing
        Session(Sub(d)
                    ChoisirCouleur(d.CouleurSyllabe1, 5)
                    ChoisirCouleur(d.CouleurSyllabe2, 30)
                    ChoisirCouleur(d.CouleurMuettes, 40)
                    choisies = Pastilles(d)
                    d.OK.PerformClick()
                End Sub)
        ' The shared colours are cleared so that the second session can only show what start-up
        ' reads from the saved file, not values left over in this process.
        VariablesGlobales.Syllabe1Defaut = Color.Empty
        VariablesGlobales.Syllabe2Defaut = Color.Empty
        VariablesGlobales.MuettesDefaut = Color.Empty
        Session(Sub(d)
                    vues = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        ' If the picks equalled the defaults, the reload check would pass even if nothing had been
        ' written.
        Assert.NotEqual(Defauts, choisies)
        Assert.Equal(choisies, vues)
    End Sub

    ''' <summary>Saves the colours as OK does, for a test that starts from stored colours.</summary>
    Private Shared Function Enregistrer() As Integer()
        Dim enregistrees As Integer() = Nothing
        Session(Sub(d)
                    ' Base colours 8, 9 and 10 are picked and kept by OK.
                    ChoisirCouleur(d.CouleurSyllabe1, 8)
                    ChoisirCouleur(d.CouleurSyllabe2, 9)
                    ChoisirCouleur(d.CouleurMuettes, 10)
                    enregistrees = Pastilles(d)
                    d.OK.PerformClick()
                End Sub)
        Return enregistrees
    End Function

    <Fact>
    Public Sub Retablir_MontreLesCouleursParDefaut_SansLesEnregistrer()
        Dim enregistrees = Enregistrer()
        Dim vues As Integer() = Nothing, ensuite As Integer() = Nothing
        Session(Sub(d)
                    ' The dialog must show the defaults, but because the session ends with
                    ' Annuler, the next start must still read the colours from Enregistrer.
                    d.ParametreDefaut.PerformClick()
                    vues = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        Session(Sub(d)
                    ensuite = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        Assert.Equal(Defauts, vues)
        Assert.Equal(enregistrees, ensuite)
    End Sub

    <Fact>
    Public Sub Annuler_LaisseLesCouleursEnregistrees()
        Dim enregistrees = Enregistrer()
        Dim ensuite As Integer() = Nothing
        Session(Sub(d)
                    ' Only two swatches are changed, to base colours 0 and 1, and Annuler must
                    ' leave the saved file as it was.
                    ChoisirCouleur(d.CouleurSyllabe1, 0)
                    ChoisirCouleur(d.CouleurMuettes, 1)
                    d.Cancel.PerformClick()
                End Sub)
        Session(Sub(d)
                    ensuite = Pastilles(d)
                    d.Cancel.PerformClick()
                End Sub)
        Assert.Equal(enregistrees, ensuite)
    End Sub
End Class
