''' <summary>
''' The slips mended in the program's forms.
''' </summary>
Public Class CorrectionsTests

    <Fact>
    Public Sub TuerSeConjugue()
        ' "tuer" goes through the chanter model. Passing to the subjunctive with BtnSubjonctif
        ' must carry the verb along, giving "que je tue" on PremierGroupeNS.
        Run(Sub()
                TrouverVerbeG1("tuer --> chanter")
                Attendre()
                Formes.PremierGroupeN.present.PerformClick()
                Assert.Contains("je tue", Texte(Formes.PremierGroupeN.Conjugaison))
                Formes.PremierGroupeN.BtnSubjonctif.PerformClick()
                Attendre()
                Formes.PremierGroupeNS.present.PerformClick()
                Assert.Contains("que je tue", Texte(Formes.PremierGroupeNS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub LeVerbeChoisiDansAsseoirEtCouvrirResteChoisi()
        ' Aconjuguer still holds "asseoir" when the subjunctive form opens, so the expected
        ' "rasseoir" proves that the verb picked in the list, not the shared value, is passed on.
        Run(Sub()
                Aconjuguer = "asseoir"
                Formes.TroisiemeAsseoir.Show()
                Attendre()
                Formes.TroisiemeAsseoir.Verbes.SelectedItem = "rasseoir"
                Formes.TroisiemeAsseoir.BtnSubjonctif.PerformClick()
                Attendre()
                Assert.Equal("rasseoir", Formes.TroisiemeAsseoirS.infinitif.Text)

                Aconjuguer = "asseoir"
                Formes.TroisiemeAsseoir2.Show()
                Attendre()
                Formes.TroisiemeAsseoir2.Verbes.SelectedItem = "rasseoir"
                Formes.TroisiemeAsseoir2.BtnSubjonctif.PerformClick()
                Attendre()
                Assert.Equal("rasseoir", Formes.TroisiemeAsseoir2S.infinitif.Text)

                Aconjuguer = "couvrir"
                Formes.TroisiemeCouvrirS.Show()
                Attendre()
                Formes.TroisiemeCouvrirS.Verbes.SelectedItem = "ouvrir"
                ' Activating the form again must keep the list choice instead of reloading
                ' Aconjuguer.
                Activer(Formes.TroisiemeCouvrirS)
                Assert.Equal("ouvrir", Formes.TroisiemeCouvrirS.infinitif.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PailleterDoubleLeT()
        Run(Sub()
                ' "pailleter" doubles its t, so it belongs to neither -eler list and must appear
                ' in PremierGroupeEter only after its entry is chosen; "je paillette" confirms the
                ' doubling.
                Assert.DoesNotContain("pailleter", Formes.PremierGroupeEler.Verbes.Items.Cast(Of String))
                Assert.DoesNotContain("pailleter", Formes.PremierGroupeElerS.Verbes.Items.Cast(Of String))
                Formes.PremierGroupeAutres2.ListeVerbesP.SelectedItem = "pailleter --> jeter"
                Attendre()
                Assert.Contains("pailleter", Formes.PremierGroupeEter.Verbes.Items.Cast(Of String))
                Formes.PremierGroupeEter.present.PerformClick()
                Assert.Contains("je paillette", Texte(Formes.PremierGroupeEter.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub FoudroyerSeConjugueCommeNettoyer()
        Run(Sub()
                ' "foudroyer" follows nettoyer, where the y becomes i before a silent e, giving
                ' "je foudroie".
                Formes.PremierGroupeAutres2.ListeVerbesFG.SelectedItem = "foudroyer --> nettoyer"
                Attendre()
                Formes.PremierGroupeYer.present.PerformClick()
                Assert.Contains("je foudroie", Texte(Formes.PremierGroupeYer.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub LesTitresNommentLeurVerbe()
        Run(Sub()
                ' Only the subjunctive screens' titles are checked, by substring, so other words
                ' around the verb's name are allowed.
                Assert.Contains("Naître", Formes.TroisiemeNaitreS.Text)
                Assert.Contains("Suivre", Formes.TroisiemeSuivreS.Text)
                Assert.Contains("Vouloir", Formes.TroisiemeVouloirS.Text)
            End Sub)
    End Sub

End Class
