Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the primary-school menu, run through its button as a user would: the window that
''' opens and one line that it conjugates.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Runs the body on a new STA thread, so the My.Forms default instances (one set per thread)
    ''' start fresh; every window still open is disposed afterwards.
    ''' </summary>
    Private Shared Sub SurFilUI(corps As Action)
        ' erreur keeps only the first exception, because both the ThreadException handler and the
        ' Catch use If(erreur, …); a later failure never hides the earlier one.
        Dim erreur As Exception = Nothing
        Dim fil As New Thread(
            Sub()
                Dim capter As ThreadExceptionEventHandler = Sub(s, e) erreur = If(erreur, e.Exception)
                ' Application.ThreadException handlers belong to the thread that adds them, so the
                ' handler is attached here on the new thread and is removed in Finally.
                AddHandler Application.ThreadException, capter
                Try
                    corps()
                Catch ex As Exception
                    erreur = If(erreur, ex)
                Finally
                    ' ToList copies OpenForms first, because disposing a form removes it from that
                    ' collection and would change it during the loop.
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                    RemoveHandler Application.ThreadException, capter
                End Try
            End Sub)
        ' Join blocks the test thread until the body and the cleanup have finished, so erreur is
        ' read only after the UI thread has stopped writing it.
        fil.SetApartmentState(ApartmentState.STA)
        fil.Start()
        fil.Join()
        ' Putting ToString in the message keeps the original stack trace in the test report, while
        ' the original object stays as InnerException.
        If erreur IsNot Nothing Then Throw New Exception(erreur.ToString(), erreur)
    End Sub

    ''' <summary>
    ''' Polls for up to 10 seconds. Each pass pumps pending messages, tests the condition and then
    ''' sleeps 20 ms. On timeout the test fails with a message such as "attendu : PremierGroupeN
    ''' ouverte".
    ''' </summary>
    Private Shared Sub Attendre(condition As Func(Of Boolean), quoi As String)
        Dim fin As Date = Date.Now.AddSeconds(10)
        Do
            Application.DoEvents()
            If condition() Then Return
            Thread.Sleep(20)
        Loop While Date.Now < fin
        Assert.Fail("attendu : " & quoi)
    End Sub

    Private Shared Function Menu() As Conjugaisons
        ' The menu is the My.Forms default instance of this thread, the one the program's own code
        ' reaches.
        Dim m As Conjugaisons = Global.ConjugaisonsPrimaire.My.MyProject.Forms.Conjugaisons
        m.Show()
        ' One DoEvents lets the messages from Show run before a button is clicked.
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>The window of this type that the click opened, once it is shown.</summary>
    Private Shared Function Ouverte(Of T As Form)() As T
        Dim f As T = Nothing
        Attendre(Function()
                     ' f is reassigned on each check, so the form returned is the one that passed
                     ' the test. Requiring Visible skips a form that exists but is not shown yet.
                     f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                     Return f IsNot Nothing AndAlso f.Visible
                 End Function, GetType(T).Name & " ouverte")
        Return f
    End Function

    ''' <summary>The lines of a conjugation box, each run of tabs and spaces read as one space.</summary>
    Private Shared Function Lignes(boite As RichTextBox) As String()
        ' Splitting on CR and on LF with RemoveEmptyEntries handles both CRLF and LF line ends.
        ' \s+ then turns "je\t\tchante" into "je chante". Assert.Contains on the array therefore
        ' needs one whole line to match.
        Return boite.Text.Split({vbCr(0), vbLf(0)}, StringSplitOptions.RemoveEmptyEntries).
            Select(Function(l) Regex.Replace(l, "\s+", " ").Trim()).ToArray()
    End Function

    Private Shared Sub Cliquer(controle As Control)
        ' PictureBox has no PerformClick, so the protected OnClick is called through reflection to
        ' raise Click.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controle, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ChanterOuvreLePremierGroupeSurChanter()
        SurFilUI(Sub()
                     Menu().BoutonChanter.PerformClick()
                     Dim f As PremierGroupeN = Ouverte(Of PremierGroupeN)()
                     ' present is clicked only once infinitif reads chanter, so the asserted line
                     ' is for the verb the menu asked for.
                     Attendre(Function() f.infinitif.Text = "chanter", "infinitif chanter")
                     f.present.PerformClick()
                     Assert.Contains("je chante", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub VerbesParticuliersOuvrentLesModelesDuPremierGroupe()
        SurFilUI(Sub()
                     ' AutresVarbes and AutresVerbes are two distinct buttons: the first opens
                     ' PremierGroupeAutres, the second PremierGroupeAutres2.
                     Menu().AutresVarbes.PerformClick()
                     Ouverte(Of PremierGroupeAutres)().BoutonManger.PerformClick()
                     Dim f As PremierGroupeGer = Ouverte(Of PremierGroupeGer)()
                     Attendre(Function() f.infinitif.Text = "manger", "infinitif manger")
                     f.present.PerformClick()
                     Assert.Contains("nous mangeons", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AutresVerbesOuvreLaListeAlphabetiqueEtLeModeleDuVerbeChoisi()
        SurFilUI(Sub()
                     Menu().AutresVerbes.PerformClick()
                     Dim liste As PremierGroupeAutres2 = Ouverte(Of PremierGroupeAutres2)()
                     ' Setting SelectedItem is enough to open the model form, with no click. The
                     ' item text must match exactly, arrow included.
                     liste.ListeVerbesA.SelectedItem = "aboyer -->nettoyer"
                     Dim f As PremierGroupeYer = Ouverte(Of PremierGroupeYer)()
                     Attendre(Function() f.infinitif.Text = "aboyer", "infinitif aboyer")
                     f.present.PerformClick()
                     Assert.Contains("j' aboie", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub FinirOuvreLeDeuxiemeGroupeSurFinir()
        SurFilUI(Sub()
                     Menu().DeuxiemeCG.PerformClick()
                     Dim f As DeuxiemeGroupeN = Ouverte(Of DeuxiemeGroupeN)()
                     Attendre(Function() f.infinitif.Text = "finir", "infinitif finir")
                     f.present.PerformClick()
                     Assert.Contains("je finis", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AutresVerbesDuDeuxiemeGroupeOuvrentDeuxiemeGroupeNSurLeVerbeChoisi()
        SurFilUI(Sub()
                     Menu().autresVerbes2.PerformClick()
                     Dim liste As DeuxiemeGroupeAutres = Ouverte(Of DeuxiemeGroupeAutres)()
                     ' As with the first-group list, a selection alone opens DeuxiemeGroupeN, here
                     ' on the chosen verb rather than on finir.
                     liste.ListeVerbesC.SelectedItem = "choisir"
                     Dim f As DeuxiemeGroupeN = Ouverte(Of DeuxiemeGroupeN)()
                     Attendre(Function() f.infinitif.Text = "choisir", "infinitif choisir")
                     f.present.PerformClick()
                     Assert.Contains("nous choisissons", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub VerbesDuTroisiemeGroupeOuvrentLeModeleChoisi()
        SurFilUI(Sub()
                     Menu().TroisiemeCG.PerformClick()
                     Ouverte(Of TroisiemeGroupeP)().BoutonVoir.PerformClick()
                     Dim f As TroisiemeVoir = Ouverte(Of TroisiemeVoir)()
                     Attendre(Function() f.infinitif.Text = "voir", "infinitif voir")
                     f.present.PerformClick()
                     Assert.Contains("je vois", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub EtreOuvreLAuxiliaireEtre()
        SurFilUI(Sub()
                     Menu().Etre.PerformClick()
                     Dim f As AuxiliaireEtre = Ouverte(Of AuxiliaireEtre)()
                     ' The auxiliary forms conjugate one fixed verb, so there is no infinitif to
                     ' wait for.
                     f.present.PerformClick()
                     Assert.Contains("je suis", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Fact>
    Public Sub AvoirOuvreLAuxiliaireAvoir()
        SurFilUI(Sub()
                     Menu().Avoir.PerformClick()
                     Dim f As AuxiliaireAvoir = Ouverte(Of AuxiliaireAvoir)()
                     f.present.PerformClick()
                     Assert.Contains("j' ai", Lignes(f.Conjugaison))
                 End Sub)
    End Sub

    <Theory>
    <InlineData("InfoP", GetType(InfoPremier))>
    <InlineData("InfoD", GetType(InfoDeuxieme))>
    <InlineData("InfoT", GetType(InfoTroisieme))>
    <InlineData("InfoA", GetType(InfoAuxiliaire))>
    Public Sub QuelsSontIlsOuvreLaFenetreDuGroupe(bouton As String, fenetre As Type)
        SurFilUI(Sub()
                     ' Controls.Find with True also searches nested containers. Single fails the
                     ' test if the name is missing or appears twice.
                     CType(Menu().Controls.Find(bouton, True).Single(), Button).PerformClick()
                     Dim f As Form = Nothing
                     Attendre(Function()
                                  ' GetType() Is fenetre needs the exact type, so a form derived
                                  ' from it would not match.
                                  f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.GetType() Is fenetre)
                                  Return f IsNot Nothing AndAlso f.Visible
                              End Function, fenetre.Name & " ouverte")
                     ' Only checks that Label1 has some text; its wording is not fixed by the
                     ' test.
                     Assert.NotEmpty(f.Controls.Find("Label1", True).Single().Text)
                 End Sub)
    End Sub

    ''' <summary>The about box is modal: a timer answers it from inside ShowDialog.</summary>
    <Fact>
    Public Sub LImageOuvreLaBoiteAProposDeCeProgramme()
        SurFilUI(Sub()
                     Dim produit As String = Nothing, version As String = Nothing, logo As Object = Nothing
                     ' A Windows Forms timer ticks on this thread, including inside ShowDialog's
                     ' message loop while the test code is blocked in Cliquer.
                     Dim minuteur As New Windows.Forms.Timer With {.Interval = 100}
                     Dim essais As Integer = 0
                     AddHandler minuteur.Tick,
                         Sub()
                             ' At 100 ms per tick, more than 100 ticks is about 10 seconds. The
                             ' box is then closed if it exists, so ShowDialog returns and the
                             ' asserts fail on Nothing values instead of hanging.
                             essais += 1
                             Dim boite As AboutBoxStudys = Application.OpenForms.OfType(Of AboutBoxStudys)().FirstOrDefault()
                             If boite IsNot Nothing AndAlso boite.Visible Then
                                 minuteur.Stop()
                                 ' The values are read before OK is clicked, because OK closes the
                                 ' box.
                                 produit = boite.LabelProductName.Text
                                 version = boite.LabelVersion.Text
                                 logo = boite.LogoPictureBox.Image
                                 boite.OKButton.PerformClick()
                             ElseIf essais > 100 Then
                                 minuteur.Stop()
                                 If boite IsNot Nothing Then boite.Close()
                             End If
                         End Sub
                     minuteur.Start()
                     ' Cliquer returns only once the modal about box has been closed.
                     Cliquer(Menu().PictureBox1)
                     minuteur.Dispose()
                     Assert.Equal("Conjugaisons Primaire", produit)
                     Assert.Equal("Version 1.0.0.0", version)
                     Assert.NotNull(logo)
                 End Sub)
    End Sub
End Class
