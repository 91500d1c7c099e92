''' <summary>
''' Menu of the third group: each button stores its model verb in Aconjuguer, spelt as the model's
''' form spells it, then shows that form. Couvrir has only its subjonctif/conditionnel form.
''' </summary>
Public Class TroisiemeGroupeP

    ''' <summary>
    ''' Aconjuguer is written before Show, so that the form, once opened, finds this verb rather
    ''' than the one left by the previous button.
    ''' </summary>
    Private Sub BoutonAbsoudre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAbsoudre.Click
        Aconjuguer = "absoudre"
        TroisiemeAbsoudre.Show()
    End Sub

    ''' <summary>
    ''' The accent stays here. The menu test lowercases the form's infinitif and compares it with
    ''' the button text, and ToLower changes no accent, so "acquérir" must be spelt the same on both
    ''' sides.
    ''' </summary>
    Private Sub BoutonAcquerir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAcquerir.Click
        Aconjuguer = "acquérir"
        TroisiemeAcquerir.Show()
    End Sub

    ''' <summary>
    ''' "Aller" is the only value here with a capital letter; the menu test lowers only the form's
    ''' infinitif before comparing, so the form side may show either case.
    ''' </summary>
    Private Sub BoutonAller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAller.Click
        Aconjuguer = "Aller"
        TroisiemeAller.Show()
    End Sub

    ''' <summary>
    ''' Each handler must leave exactly one new form open besides this menu and Conjugaisons, since
    ''' the menu test picks the opened form with Single and fails on zero or two.
    ''' </summary>
    Private Sub BoutonAssaillir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAssaillir.Click
        Aconjuguer = "assaillir"
        TroisiemeAssaillir.Show()
    End Sub

    ''' <summary>
    ''' Only TroisiemeAsseoir opens from here. TroisiemeAsseoir2 is reached with the same value
    ''' "asseoir" in CorrectionsTests, where a verb picked in either form's list must survive the
    ''' move to its subjunctive form.
    ''' </summary>
    Private Sub BoutonAsseoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAsseoir.Click
        Aconjuguer = "asseoir"
        TroisiemeAsseoir.Show()
    End Sub

    ''' <summary>
    ''' MenuTests checks this path end to end: the menu's TroisiemeCG button, then this one, then
    ''' the present tense, which must contain "je bats".
    ''' </summary>
    Private Sub BoutonBattre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonBattre.Click
        Aconjuguer = "battre"
        TroisiemeBattre.Show()
    End Sub

    Private Sub BoutonBoire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonBoire.Click
        Aconjuguer = "boire"
        TroisiemeBoire.Show()
    End Sub

    Private Sub BoutonBouillir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonBouillir.Click
        Aconjuguer = "bouillir"
        TroisiemeBouillir.Show()
    End Sub

    Private Sub BoutonConclure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonConclure.Click
        Aconjuguer = "conclure"
        TroisiemeConclure.Show()
    End Sub

    ''' <summary>
    ''' Each handler shows the form named after its verb, except couvrir; the menu test does not
    ''' rely on the name but reads the opened form's infinitif.
    ''' </summary>
    Private Sub BoutonConduire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonConduire.Click
        Aconjuguer = "conduire"
        TroisiemeConduire.Show()
    End Sub

    ''' <summary>
    ''' The circumflex is kept, as in "croître" and "naître" below; the menu test's comparison is
    ''' exact after ToLower, so dropping it on one side breaks the match.
    ''' </summary>
    Private Sub BoutonConnaitre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonConnaitre.Click
        Aconjuguer = "connaître"
        TroisiemeConnaitre.Show()
    End Sub

    Private Sub BoutonCoudre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCoudre.Click
        Aconjuguer = "coudre"
        TroisiemeCoudre.Show()
    End Sub

    Private Sub BoutonCourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCourir.Click
        Aconjuguer = "courir"
        TroisiemeCourir.Show()
    End Sub

    ''' <summary>
    ''' Couvrir has no indicative form, so its button opens TroisiemeCouvrirS directly. A verb later
    ''' picked in that form's Verbes list, such as "ouvrir", must stay shown when the form is
    ''' activated again, as CorrectionsTests checks.
    ''' </summary>
    Private Sub BoutonCouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCouvrir.Click
        Aconjuguer = "couvrir"
        TroisiemeCouvrirS.Show()
    End Sub

    Private Sub BoutonCraindre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCraindre.Click
        Aconjuguer = "craindre"
        TroisiemeCraindre.Show()
    End Sub

    Private Sub BoutonCroire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCroire.Click
        Aconjuguer = "croire"
        TroisiemeCroire.Show()
    End Sub

    Private Sub BoutonCroitre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCroitre.Click
        Aconjuguer = "croître"
        TroisiemeCroitre.Show()
    End Sub

    Private Sub BoutonCueillir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCueillir.Click
        Aconjuguer = "cueillir"
        TroisiemeCueillir.Show()
    End Sub

    ''' <summary>
    ''' After each click the menu test also presses the form's present button and requires a
    ''' non-empty Conjugaison and an empty Erreurs, so the value here must be one the form can
    ''' conjugate.
    ''' </summary>
    Private Sub BoutonDevoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonDevoir.Click
        Aconjuguer = "devoir"
        TroisiemeDevoir.Show()
    End Sub

    Private Sub BoutonDire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonDire.Click
        Aconjuguer = "dire"
        TroisiemeDire.Show()
    End Sub

    Private Sub BoutonDormir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonDormir.Click
        Aconjuguer = "dormir"
        TroisiemeDormir.Show()
    End Sub

    ''' <summary>
    ''' "écrire" starts with an accented letter, so its spelling here and on the button must agree
    ''' exactly for the menu test's comparison.
    ''' </summary>
    Private Sub BoutonEcrire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEcrire.Click
        Aconjuguer = "écrire"
        TroisiemeEcrire.Show()
    End Sub

    Private Sub BoutonFaire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonFaire.Click
        Aconjuguer = "faire"
        TroisiemeFaire.Show()
    End Sub

    Private Sub BoutonFrire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonFrire.Click
        Aconjuguer = "frire"
        TroisiemeFrire.Show()
    End Sub

    Private Sub BoutonFuir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonFuir.Click
        Aconjuguer = "fuir"
        TroisiemeFuir.Show()
    End Sub

    Private Sub BoutonJoindre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonJoindre.Click
        Aconjuguer = "joindre"
        TroisiemeJoindre.Show()
    End Sub

    Private Sub BoutonLire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLire.Click
        Aconjuguer = "lire"
        TroisiemeLire.Show()
    End Sub

    Private Sub BoutonLuire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLuire.Click
        Aconjuguer = "luire"
        TroisiemeLuire.Show()
    End Sub

    Private Sub BoutonMettre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonMettre.Click
        Aconjuguer = "mettre"
        TroisiemeMettre.Show()
    End Sub

    Private Sub BoutonMoudre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonMoudre.Click
        Aconjuguer = "moudre"
        TroisiemeMoudre.Show()
    End Sub

    Private Sub BoutonMourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonMourir.Click
        Aconjuguer = "mourir"
        TroisiemeMourir.Show()
    End Sub

    Private Sub BoutonMouvoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonMouvoir.Click
        Aconjuguer = "mouvoir"
        TroisiemeMouvoir.Show()
    End Sub

    ''' <summary>
    ''' The matching subjunctive screen TroisiemeNaitreS must have "Naître" in its title, as must
    ''' TroisiemeSuivreS and TroisiemeVouloirS for the buttons below.
    ''' </summary>
    Private Sub BoutonNaitre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonNaitre.Click
        Aconjuguer = "naître"
        TroisiemeNaitre.Show()
    End Sub

    Private Sub BoutonPeindre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPeindre.Click
        Aconjuguer = "peindre"
        TroisiemePeindre.Show()
    End Sub

    Private Sub BoutonPlaire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPlaire.Click
        Aconjuguer = "plaire"
        TroisiemePlaire.Show()
    End Sub

    Private Sub BoutonPouvoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPouvoir.Click
        Aconjuguer = "pouvoir"
        TroisiemePouvoir.Show()
    End Sub

    ''' <summary>
    ''' Each handler pairs one fixed string with one form and derives nothing, so a new model needs
    ''' a new button, handler and form together.
    ''' </summary>
    Private Sub BoutonPrendre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPrendre.Click
        Aconjuguer = "prendre"
        TroisiemePrendre.Show()
    End Sub

    Private Sub BoutonRecevoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRecevoir.Click
        Aconjuguer = "recevoir"
        TroisiemeRecevoir.Show()
    End Sub

    Private Sub BoutonRendre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRendre.Click
        Aconjuguer = "rendre"
        TroisiemeRendre.Show()
    End Sub

    Private Sub BoutonRire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRire.Click
        Aconjuguer = "rire"
        TroisiemeRire.Show()
    End Sub

    Private Sub BoutonRompre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRompre.Click
        Aconjuguer = "rompre"
        TroisiemeRompre.Show()
    End Sub

    Private Sub BoutonSavoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSavoir.Click
        Aconjuguer = "savoir"
        TroisiemeSavoir.Show()
    End Sub

    Private Sub BoutonSentir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSentir.Click
        Aconjuguer = "sentir"
        TroisiemeSentir.Show()
    End Sub

    Private Sub BoutonServir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonServir.Click
        Aconjuguer = "servir"
        TroisiemeServir.Show()
    End Sub

    Private Sub BoutonSuivre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSuivre.Click
        Aconjuguer = "suivre"
        TroisiemeSuivre.Show()
    End Sub

    Private Sub BoutonTraire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonTraire.Click
        Aconjuguer = "traire"
        TroisiemeTraire.Show()
    End Sub

    Private Sub BoutonVaincre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonVaincre.Click
        Aconjuguer = "vaincre"
        TroisiemeVaincre.Show()
    End Sub

    Private Sub BoutonValoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonValoir.Click
        Aconjuguer = "valoir"
        TroisiemeValoir.Show()
    End Sub

    Private Sub BoutonVenir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonVenir.Click
        ' "venir*" is the only value here carrying a star, the mark the other modules keep for
        ' verbs conjugated with être.
        Aconjuguer = "venir*"
        TroisiemeVenir.Show()
    End Sub

    Private Sub BoutonVivre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonVivre.Click
        Aconjuguer = "vivre"
        TroisiemeVivre.Show()
    End Sub

    Private Sub BoutonVoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonVoir.Click
        Aconjuguer = "voir"
        TroisiemeVoir.Show()
    End Sub

    ''' <summary>
    ''' The menu test fixes the button count at 52, one per handler here, so adding or removing a
    ''' model means changing that number too.
    ''' </summary>
    Private Sub BoutonVouloir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonVouloir.Click
        Aconjuguer = "vouloir"
        TroisiemeVouloir.Show()
    End Sub
End Class
