''' <summary>
''' Serves as a menu form: each button or picture click opens another form through its Visual Basic
''' default instance. The two regular-verb buttons first store a verb in a variable declared outside
''' this class (AconjuguerG1 or AconjuguerG2), and only then show their form, so the value is
''' already set when that form appears. Every form except the about box opens modelessly with Show,
''' so the menu stays usable and several forms can be open at once.
''' </summary>
Public Class Conjugaisons
    '**************PREMIER GROUPE************************'
    Private Sub BoutonChanterPremierCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonChanter.Click
        ' The verb is assigned before Show; swapping the two lines would let the form appear while
        ' the variable still holds its earlier value.
        AconjuguerG1 = "chanter"
        PremierGroupeN.Show()
    End Sub

    Private Sub DeuxiemeCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeuxiemeCG.Click
        ' Same order as the first group: store the verb, then open the form.
        AconjuguerG2 = "finir"
        DeuxiemeGroupeN.Show()
    End Sub
    Private Sub TroisiemeCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TroisiemeCG.Click
        TroisiemeGroupeP.Show()
    End Sub

    Private Sub Etre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Etre.Click
        AuxiliaireEtre.Show()
    End Sub
    Private Sub Avoir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avoir.Click
        AuxiliaireAvoir.Show()
    End Sub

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
    Private Sub AutresVarbes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutresVarbes.Click
        PremierGroupeAutres.Show()
    End Sub

    Private Sub autresVerbes2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autresVerbes2.Click
        DeuxiemeGroupeAutres.Show()
    End Sub

    Private Sub AutresVerbes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutresVerbes.Click
        PremierGroupeAutres2.Show()
    End Sub

    Private Sub InfoA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoA.Click
        InfoAuxiliaire.Show()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' ShowDialog opens the about box modally and blocks this menu until the box is closed,
        ' unlike the other handlers.
        AboutBoxStudys.ShowDialog()
    End Sub
End Class
