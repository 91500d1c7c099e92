''' <summary>
''' Conjugations of the first-group models with a changing stem, and of their subjunctive screens.
''' </summary>
Public Class PremierGroupeTests

    <Fact>
    Public Sub UnVerbeChoisiDansLaListeDeCederPrendAvoir()
        ' Both céder forms are opened first, then lever's list is given "crever*", a verb with
        ' être. Reactivating the céder forms and choosing "répéter" must still give avoir, so the
        ' star of one form's choice must not reach another.
        Run(Sub()
                Formes.PremierGroupeAutres.Show()
                Formes.PremierGroupeAutres.BoutonCeder.PerformClick()
                Attendre()
                Formes.PremierGroupeEEer.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeAutres.BoutonLever.PerformClick()
                Attendre()
                Formes.PremierGroupeEer.Verbes.SelectedItem = "crever*"
                Attendre()
                Activer(Formes.PremierGroupeEEer)
                Activer(Formes.PremierGroupeEEerS)
                Formes.PremierGroupeEEer.Verbes.SelectedItem = "répéter"
                Formes.PremierGroupeEEer.PasseCompose.PerformClick()
                ' The expected text has a space after the apostrophe, as the forms write "j' ai".
                Assert.Contains("j' ai répété", Texte(Formes.PremierGroupeEEer.Conjugaison))
                Formes.PremierGroupeEEerS.Verbes.SelectedItem = "répéter"
                Formes.PremierGroupeEEerS.Passe.PerformClick()
                Assert.Contains("que j' aie répété", Texte(Formes.PremierGroupeEEerS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub HaleterGardeJeEtSonConditionnelNAPasDeQue()
        ' "haleter" keeps "je" before its h and takes a grave accent like acheter: "je halète".
        Run(Sub()
                TrouverVerbeG1("haleter --> acheter")
                Attendre()
                Formes.PremierGroupeETerExceptions.present.PerformClick()
                Assert.Contains("je halète", Texte(Formes.PremierGroupeETerExceptions.Conjugaison))
                Formes.PremierGroupeETerExceptions.BtnSubjonctif.PerformClick()
                Attendre()
                Dim f = Formes.PremierGroupeETerExceptionsS
                f.present.PerformClick()
                Assert.Contains("que je halète", Texte(f.Conjugaison))
                ' presentC is the conditional on the subjunctive screen, so its text starts "je
                ' halèterais" and must hold no "que" anywhere; the raw Text is searched here, not
                ' Texte's result.
                f.presentC.PerformClick()
                Assert.StartsWith("je halèterais", Texte(f.Conjugaison))
                Assert.DoesNotContain("que", f.Conjugaison.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LeSubjonctifDeProtegerEtDeNettoyer()
        Run(Sub()
                ' "protéger" keeps the e after g before a, so the imperfect subjunctive gives "que
                ' je protégeasse".
                TrouverVerbeG1("protéger --> manger")
                Attendre()
                Formes.PremierGroupeGer.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeGerS.imparfait.PerformClick()
                Assert.Contains("que je protégeasse", Texte(Formes.PremierGroupeGerS.Conjugaison))

                ' "nettoyer" keeps its y before -ions in the present subjunctive: "que nous
                ' nettoyions".
                TrouverVerbeG1("nettoyer --> nettoyer")
                Attendre()
                Formes.PremierGroupeYer.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeYerS.present.PerformClick()
                Assert.Contains("que nous nettoyions", Texte(Formes.PremierGroupeYerS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub LeConditionnelDeLeverGardeLAccentGrave()
        Run(Sub()
                ' "lever" goes through the plain chanter model here, yet its conditional must
                ' still read "nous lèverions" with a grave accent.
                TrouverVerbeG1("lever --> chanter")
                Attendre()
                Formes.PremierGroupeN.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeNS.presentC.PerformClick()
                Assert.Contains("nous lèverions", Texte(Formes.PremierGroupeNS.Conjugaison))
            End Sub)
    End Sub

End Class
