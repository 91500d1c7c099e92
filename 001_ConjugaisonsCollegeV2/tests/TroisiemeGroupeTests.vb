''' <summary>
''' Forms of third-group models that were written wrong.
''' </summary>
Public Class TroisiemeGroupeTests

    ''' <summary>
    ''' Each Run executes on the shared UI thread and closes every open form afterwards, so every
    ''' test opens its forms again and sets Aconjuguer first.
    ''' </summary>
    <Fact>
    Public Sub BattreEtConclureAuSubjonctif()
        Run(Sub()
                ' Aconjuguer is set before the form is shown, and Attendre gives the shown form's
                ' events time to run before the first tense button is clicked.
                Aconjuguer = "battre"
                Formes.TroisiemeBattreS.Show()
                Attendre()
                Formes.TroisiemeBattreS.imparfait.PerformClick()
                ' Texte turns each run of spaces and tabs into one space, so the expected line
                ' uses single spaces even where the box aligns its columns.
                Assert.Contains("qu'il, elle, on battît", Texte(Formes.TroisiemeBattreS.Conjugaison))

                Aconjuguer = "conclure"
                Formes.TroisiemeConclureS.Show()
                Attendre()
                Formes.TroisiemeConclureS.present.PerformClick()
                Assert.Contains("que tu conclues", Texte(Formes.TroisiemeConclureS.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub DireEtRedireFontDitesLesAutresDisez()
        Run(Sub()
                Aconjuguer = "dire"
                Dim f = Formes.TroisiemeDire
                f.Show()
                Attendre()
                f.present.PerformClick()
                Assert.Contains("vous dites", Texte(f.Conjugaison))
                f.imperatif.PerformClick()
                Assert.Contains("dites", Texte(f.Conjugaison))
                ' Changing SelectedItem on the open form switches the verb, and the tense button
                ' is clicked again so the box is rebuilt for the new verb.
                f.Verbes.SelectedItem = "redire"
                f.present.PerformClick()
                Assert.Contains("vous redites", Texte(f.Conjugaison))
                ' prédire takes the other branch: both its present and its imperative must give
                ' -disez for vous.
                f.Verbes.SelectedItem = "prédire"
                f.present.PerformClick()
                Assert.Contains("vous prédisez", Texte(f.Conjugaison))
                f.imperatif.PerformClick()
                Assert.Contains("prédisez", Texte(f.Conjugaison))
            End Sub)
    End Sub

    <Fact>
    Public Sub SeulsCroitreEtRecroitreOntUnParticipeEnU()
        Run(Sub()
                Aconjuguer = "croître"
                Dim f = Formes.TroisiemeCroitre
                f.Show()
                Attendre()
                f.PasseCompose.PerformClick()
                ' The box writes elided pronouns with a space after the apostrophe, so the
                ' expected text keeps "j' ai".
                Assert.Contains("j' ai crû", Texte(f.Conjugaison))
                f.Verbes.SelectedItem = "recroître"
                f.PasseCompose.PerformClick()
                Assert.Contains("j' ai recrû", Texte(f.Conjugaison))
                f.Verbes.SelectedItem = "accroître"
                f.PasseCompose.PerformClick()
                Assert.Contains("j' ai accru", Texte(f.Conjugaison))
                ' The item text includes the asterisk and must match exactly; for this verb the
                ' compound past is written with est, giving "elle est décrue".
                f.Verbes.SelectedItem = "décroître*"
                f.PasseCompose.PerformClick()
                Assert.Contains("elle est décrue", Texte(f.Conjugaison))

                ' The subjunctive form is expected to open on the verb last chosen here, because
                ' its first assertion is on décroître without selecting it.
                f.BtnSubjonctif.PerformClick()
                Attendre()
                Dim s = Formes.TroisiemeCroitreS
                s.Passe.PerformClick()
                Assert.Contains("qu'elle soit décrue", Texte(s.Conjugaison))
                s.Verbes.SelectedItem = "recroître"
                s.Passe.PerformClick()
                Assert.Contains("que j' aie recrû", Texte(s.Conjugaison))
            End Sub)
    End Sub

End Class
