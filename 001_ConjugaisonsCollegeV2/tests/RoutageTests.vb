''' <summary>
''' The rules of TrouverVerbeG1 and TrouverVerbeG2: how a list entry becomes a verb and a form.
''' </summary>
Public Class RoutageTests

    <Fact>
    Public Sub ChaqueModeleOuvreSaFenetreSurLeVerbeSansEspaces()
        ' The entries carry extra spaces, and one has no space after the arrow. For example,
        ' "chasser  --> chanter   " splits into "chasser  " and " chanter   ", both trimmed, so
        ' AconjuguerG1 is "chasser" and PremierGroupeN opens.
        Dim entrees() As String = {"chasser  --> chanter   ", "PremierGroupeN", "agacer --> avancer", "PremierGroupeCer",
                                   "abroger --> manger", "PremierGroupeGer", "aboyer -->nettoyer", "PremierGroupeYer",
                                   "atteler --> appeler", "PremierGroupeEler", "ciseler --> geler  ", "PremierGroupeElerExceptions",
                                   "cacheter --> jeter", "PremierGroupeEter", "fileter --> acheter", "PremierGroupeETerExceptions"}
        Run(Sub()
                For i = 0 To entrees.Length - 1 Step 2
                    TrouverVerbeG1(entrees(i))
                    Attendre()
                    ' The expected verb is everything before the first space, which works because
                    ' each entry has a space right after its verb.
                    Dim verbe As String = entrees(i).Substring(0, entrees(i).IndexOf(" "))
                    Assert.Equal(verbe, AconjuguerG1)
                    Dim f = Ouverte(entrees(i + 1))
                    Assert.NotNull(f)
                    Assert.Equal(verbe, f.Controls("infinitif").Text)
                    f.Close()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub LEtoileEstGardeeEtDonneEtre()
        Run(Sub()
                ' The star is kept in AconjuguerG1, and the passé composé must then use être:
                ' "elle est arrivée".
                TrouverVerbeG1("arriver* --> chanter")
                Attendre()
                Assert.Equal("arriver*", AconjuguerG1)
                Formes.PremierGroupeN.PasseCompose.PerformClick()
                Assert.Contains("elle est arrivée", Texte(Formes.PremierGroupeN.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub UneFenetreDejaOuverteRechargeLeNouveauVerbe()
        Run(Sub()
                ' The second call reaches a form already shown, which must still reload "danser";
                ' Montrer's Hide then Show is there for this case.
                Formes.PremierGroupeAutres2.Show()
                TrouverVerbeG1("aimer --> chanter")
                Attendre()
                Activer(Formes.PremierGroupeAutres2)
                TrouverVerbeG1("danser --> chanter")
                Attendre()
                Assert.Equal("danser", Formes.PremierGroupeN.infinitif.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UnVerbePronominalDuDeuxiemeGroupeSeConjugueAvecEtre()
        Run(Sub()
                ' "se réjouir" loses its "se " and gains a star, becoming "réjouir*", so the passé
                ' composé reads "je suis réjoui".
                TrouverVerbeG2("se réjouir")
                Attendre()
                Assert.Equal("réjouir*", AconjuguerG2)
                Formes.DeuxiemeGroupeN.PasseCompose.PerformClick()
                Assert.Contains("je suis réjoui", Texte(Formes.DeuxiemeGroupeN.Conjugaison))
            End Sub)
    End Sub

End Class
