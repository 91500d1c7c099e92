''' <summary>
''' Main menu form: each click handler opens another form. For the first and second groups, the
''' handler first writes a verb into a shared module field, then shows the conjugation form.
''' </summary>
Public Class Conjugaisons

    Private Sub BoutonChanterPremierCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonChanter.Click
        ' The verb is assigned before Show, so the field already holds it when the form opens.
        ModulePremierGroupe.AconjuguerG1 = "chanter"
        ' Show is modeless, so the menu stays usable while this form is open.
        PremierGroupeN.Show()
    End Sub

    Private Sub DeuxiemeCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeuxiemeCG.Click
        ' Same order as the first group: set the shared verb, then show the form.
        ModuleDeuxiemeGroupe.AconjuguerG2 = "finir"
        DeuxiemeGroupeN.Show()
    End Sub

    Private Sub TroisiemeCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TroisiemeCG.Click
        ' No verb field is set for this group; the form is opened as is.
        TroisiemeGroupeP.Show()
    End Sub

    Private Sub Etre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etre.Click
        AuxiliaireEtre.Show()
    End Sub

    Private Sub Avoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avoir.Click
        AuxiliaireAvoir.Show()
    End Sub

    ''' <summary>
    ''' Opens the same form as TroisiemeCG_Click.
    ''' </summary>
    Private Sub TroisiemeCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TroisiemeGroupeP.Show()
    End Sub

    Private Sub InfoP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoP.Click
        InfoPremier.Show()
    End Sub

    Private Sub InfoD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoD.Click
        InfoDeuxieme.Show()
    End Sub

    Private Sub InfoT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoT.Click
        InfoTroisieme.Show()
    End Sub

    Private Sub VerbesParticulers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerbesParticulers.Click
        ' The extra-verb forms are opened without setting any shared field.
        PremierGroupeAutres.Show()

    End Sub

    Private Sub autresVerbes2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autresVerbes2.Click
        DeuxiemeGroupeAutres.Show()
    End Sub

    Private Sub AutreVerbes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutresVerbes.Click
        PremierGroupeAutres2.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        InfoAuxiliaire.Show()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The picture box doubles as the button that opens the about box.
        AboutBoxStudys.Show()
    End Sub
End Class
