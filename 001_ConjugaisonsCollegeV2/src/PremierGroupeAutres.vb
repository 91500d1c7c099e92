''' <summary>
''' Verbs of the first group whose stem changes: each button stores its model verb in AconjuguerG1
''' before showing the model's form, as BoutonChanter does.
''' </summary>
Public Class PremierGroupeAutres

    ''' <summary>
    ''' The verb is stored before Show because the shown form reads AconjuguerG1 when it is
    ''' activated, and here the stored value is the model verb itself, so the form opens on its own
    ''' model.
    ''' </summary>
    Private Sub BoutonAvancer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAvancer.Click
        AconjuguerG1 = "avancer"
        PremierGroupeCer.Show()
    End Sub

    Private Sub BoutonManger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonManger.Click
        AconjuguerG1 = "manger"
        PremierGroupeGer.Show()
    End Sub

    Private Sub BoutonNettoyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonNettoyer.Click
        AconjuguerG1 = "nettoyer"
        PremierGroupeYer.Show()
    End Sub

    ''' <summary>
    ''' TrouverVerbeG1 has no case for lever or céder, so in the shown code PremierGroupeEer and
    ''' PremierGroupeEEer open only from this button and BoutonCeder; a list entry ending in "--&gt;
    ''' lever" would set AconjuguerG1 and open no form.
    ''' </summary>
    Private Sub BoutonLever_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLever.Click
        AconjuguerG1 = "lever"
        PremierGroupeEer.Show()
    End Sub

    Private Sub BoutonCeder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonCeder.Click
        AconjuguerG1 = "céder"
        PremierGroupeEEer.Show()
    End Sub

    Private Sub BoutonAppeler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAppeler.Click
        AconjuguerG1 = "appeler"
        PremierGroupeEler.Show()
    End Sub

    Private Sub BoutonGeler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonGeler.Click
        AconjuguerG1 = "geler"
        PremierGroupeElerExceptions.Show()
    End Sub

    Private Sub BoutonJeter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonJeter.Click
        AconjuguerG1 = "jeter"
        PremierGroupeEter.Show()
    End Sub

    ''' <summary>
    ''' MenuTests finds each of these buttons by a Text equal to the stored verb and checks the
    ''' form's infinitif against it, so the label and this string must stay identical.
    ''' </summary>
    Private Sub BoutonAcheter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonAcheter.Click
        AconjuguerG1 = "acheter"
        PremierGroupeETerExceptions.Show()
    End Sub
End Class
