''' <summary>
''' One test a job of the main menu, each started from Conjugaisons's own buttons.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub ChanterOuvreLIndicatifPuisLeSubjonctif()
        ' The subjunctive check shows that BtnSubjonctif passes "chanter" on to PremierGroupeNS,
        ' not only that the form opens.
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.BoutonChanter.PerformClick()
                Attendre()
                Dim f = Formes.PremierGroupeN
                f.present.PerformClick()
                Assert.Contains("je chante", Texte(f.Conjugaison))
                f.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeNS.present.PerformClick()
                Assert.Contains("que je chante", Texte(Formes.PremierGroupeNS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub FinirOuvreLIndicatifPuisLeSubjonctif()
        ' DeuxiemeCG opens DeuxiemeGroupeN on finir; "nous finissons" checks the -iss- stem of the
        ' second group, and "que je finisse" checks its subjunctive.
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.DeuxiemeCG.PerformClick()
                Attendre()
                Dim f = Formes.DeuxiemeGroupeN
                f.present.PerformClick()
                Assert.Contains("nous finissons", Texte(f.Conjugaison))
                f.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.DeuxiemeGroupeNS.present.PerformClick()
                Assert.Contains("que je finisse", Texte(Formes.DeuxiemeGroupeNS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub EtreEtAvoirOuvrentLeursAuxiliaires()
        ' Both auxiliaries are opened from the same menu in one run, each with its own subjunctive
        ' form; "nous avons" and "que nous ayons" check the plural persons.
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.Etre.PerformClick()
                Attendre()
                Formes.AuxiliaireEtre.present.PerformClick()
                Assert.Contains("je suis", Texte(Formes.AuxiliaireEtre.Conjugaison))
                Formes.AuxiliaireEtre.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.AuxiliaireEtreS.present.PerformClick()
                Assert.Contains("que je sois", Texte(Formes.AuxiliaireEtreS.Conjugaison))
                Formes.Conjugaisons.Avoir.PerformClick()
                Attendre()
                Formes.AuxiliaireAvoir.present.PerformClick()
                Assert.Contains("nous avons", Texte(Formes.AuxiliaireAvoir.Conjugaison))
                Formes.AuxiliaireAvoir.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.AuxiliaireAvoirS.present.PerformClick()
                Assert.Contains("que nous ayons", Texte(Formes.AuxiliaireAvoirS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub AutresVerbesOuvreLeModeleDeLEntreeChoisie()
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.AutresVerbes.PerformClick()
                Attendre()
                ' Setting SelectedItem is all the test does, so choosing a list entry must by
                ' itself open the model's form. "abréger" ends up on PremierGroupeGer, and "nous
                ' abrégeons" shows the e kept after g.
                Formes.PremierGroupeAutres2.ListeVerbesA.SelectedItem = "abréger --> manger"
                Attendre()
                Dim f = Formes.PremierGroupeGer
                Assert.Equal("abréger", f.infinitif.Text)
                f.present.PerformClick()
                Assert.Contains("nous abrégeons", Texte(f.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub VerbesParticuliersOuvrentChacunSonModele()
        ' The array holds pairs of verb and form name, read with Step 2: modeles(i) is the button
        ' text and the stored verb, and modeles(i + 1) is the form expected to open.
        Dim modeles() As String = {"avancer", "PremierGroupeCer", "manger", "PremierGroupeGer", "nettoyer", "PremierGroupeYer",
                                   "lever", "PremierGroupeEer", "céder", "PremierGroupeEEer", "appeler", "PremierGroupeEler",
                                   "geler", "PremierGroupeElerExceptions", "jeter", "PremierGroupeEter", "acheter", "PremierGroupeETerExceptions"}
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.VerbesParticulers.PerformClick()
                Attendre()
                Dim menu = Formes.PremierGroupeAutres
                For i = 0 To modeles.Length - 1 Step 2
                    Dim verbe As String = modeles(i)
                    ' Single fails if no button, or more than one, has this text, so each verb
                    ' here must label exactly one button.
                    Dim bouton = menu.Controls.OfType(Of Button).Single(Function(b) b.Text = verbe)
                    bouton.PerformClick()
                    Attendre()
                    Dim f = Ouverte(modeles(i + 1))
                    Assert.NotNull(f)
                    ' Trim allows spaces around the form's infinitif text, unlike RoutageTests,
                    ' which compares it exactly.
                    Assert.Equal(modeles(i), f.Controls("infinitif").Text.Trim)
                    f.Close()
                Next
                ' After the loop, céder is run once more through the control itself to check a
                ' conjugated form: "je cède" needs the é turned grave.
                menu.BoutonCeder.PerformClick()
                Attendre()
                Formes.PremierGroupeEEer.present.PerformClick()
                Assert.Contains("je cède", Texte(Formes.PremierGroupeEEer.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub AutresVerbesDuDeuxiemeGroupeOuvrentDeuxiemeGroupeN()
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.autresVerbes2.PerformClick()
                Attendre()
                ' The star in "atterrir*" marks être, so the passé composé must read "je suis
                ' atterri" rather than an avoir form.
                Formes.DeuxiemeGroupeAutres.ListeVerbesA.SelectedItem = "atterrir*"
                Attendre()
                Dim f = Formes.DeuxiemeGroupeN
                f.PasseCompose.PerformClick()
                Assert.Contains("je suis atterri", Texte(f.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub TroisiemeGroupeBattre()
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.TroisiemeCG.PerformClick()
                Attendre()
                ' This test checks a single model through the full menu path; the loop in the next
                ' test covers every button but checks only that some conjugation appears.
                Formes.TroisiemeGroupeP.BoutonBattre.PerformClick()
                Attendre()
                Formes.TroisiemeBattre.present.PerformClick()
                Assert.Contains("je bats", Texte(Formes.TroisiemeBattre.Conjugaison))
            End Sub)
    End Sub

    ''' <summary>
    ''' Every model verb of the third group opens its form on that verb, and the form conjugates it.
    ''' </summary>
    <Fact>
    Public Sub TroisiemeGroupeChaqueBoutonOuvreSonModele()
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.TroisiemeCG.PerformClick()
                Attendre()
                Dim menu = Formes.TroisiemeGroupeP
                Dim boutons = menu.Controls.OfType(Of Button).ToList()
                ' 52 is one button per handler of TroisiemeGroupeP.
                Assert.Equal(52, boutons.Count)
                For Each bouton In boutons
                    bouton.PerformClick()
                    Attendre()
                    ' Single over the open forms needs exactly this menu, Conjugaisons and the
                    ' model's form to be open, so each form is closed and waited for before the
                    ' next button.
                    Dim f = Application.OpenForms.Cast(Of Form).Single(Function(o) o IsNot menu AndAlso o IsNot Formes.Conjugaisons)
                    ' Find with True searches nested containers, unlike Controls(name) in the
                    ' other tests. The infinitif is lowercased, but accents and any star must
                    ' match the button text.
                    Assert.Equal(bouton.Text, f.Controls.Find("infinitif", True)(0).Text.ToLower)
                    DirectCast(f.Controls.Find("present", True)(0), Button).PerformClick()
                    Assert.NotEqual("", f.Controls.Find("Conjugaison", True)(0).Text)
                    Assert.Empty(Erreurs)
                    f.Close()
                    Attendre()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub QuelsSontIlsOuvrentLesExplications()
        Run(Sub()
                Dim menu = Formes.Conjugaisons
                menu.Show()
                ' Each pair links a menu button to the name of the form it should open; Button2 is
                ' the one for the auxiliaries.
                For Each paire In {Tuple.Create(menu.InfoP, "InfoPremier"), Tuple.Create(menu.InfoD, "InfoDeuxieme"),
                                   Tuple.Create(menu.InfoT, "InfoTroisieme"), Tuple.Create(menu.Button2, "InfoAuxiliaire")}
                    paire.Item1.PerformClick()
                    Attendre()
                    Dim f = Ouverte(paire.Item2)
                    Assert.NotEqual("", f.Controls("Label1").Text)
                    ' Button1 closes each of the four Info forms, so the form must be gone
                    ' afterwards.
                    DirectCast(f.Controls("Button1"), Button).PerformClick()
                    Attendre()
                    Assert.Null(Ouverte(paire.Item2))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub LImageOuvreLesCredits()
        Run(Sub()
                Formes.Conjugaisons.Show()
                ' PictureBox has no PerformClick, so the protected Control.OnClick is called by
                ' reflection to raise Click.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(Formes.Conjugaisons.PictureBox1, {EventArgs.Empty})
                Attendre()
                Dim f = Formes.AboutBoxStudys
                Assert.True(f.Visible)
                Assert.Equal("Conjugaisons Collège", f.LabelProductName.Text)
                Assert.Equal("Exemple Éditions", f.LabelCompanyName.Text)
                Assert.Equal("Version 2.0.0.0", f.LabelVersion.Text)
                Assert.Equal("Copyright © Jeanne Martin 2016", f.LabelCopyright.Text)
                Assert.StartsWith("Conjugaison des verbes", f.TextBoxDescription.Text)
            End Sub)
    End Sub

End Class
