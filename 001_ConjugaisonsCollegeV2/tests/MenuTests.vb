Public Class MenuTests

    <Fact>
    Public Sub Chanter()
        Run(Sub()
                Formes.Conjugaisons.Show()
                Formes.Conjugaisons.BoutonChanter.PerformClick()
                Attendre()
                Dim f = Formes.PremierGroupeN
                Assert.True(f.Visible)
                Assert.Equal("chanter", f.infinitif.Text)
                f.present.PerformClick()
                Assert.Contains("je chante", Texte(f.Conjugaison))
            End Sub)
    End Sub

End Class
