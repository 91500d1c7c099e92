''' <summary>
''' Passes the text of whichever verb is chosen in any of the form's verb lists to TrouverVerbeG1.
''' Each list has its own handler, and every handler has the same one-line body, so all later
''' behaviour is decided by TrouverVerbeG1.
''' </summary>
Public Class PremierGroupeAutres2

    ''' <summary>
    ''' SelectedIndexChanged fires whenever the selection changes, whether the user picks an item or
    ''' code sets the index, so setting a selection in code also triggers the lookup.
    ''' </summary>
    Private Sub ListeVerbesA_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesA.SelectedIndexChanged
        ' The selected item's ToString result is the verb text passed on; the call expects an item
        ' to be selected, because SelectedItem is Nothing when the index is -1.
        TrouverVerbeG1(ListeVerbesA.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesB.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesB.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesC.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesC.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to ListeVerbesD. Renaming the
    ''' method keeps the wiring, but renaming the control means updating the clause.
    ''' </summary>
    Private Sub ListeVerbeD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesD.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesD.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesE.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesE.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesFG_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesFG.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesFG.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesHI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesHI.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesHI.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesJL_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesJL.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesJL.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesMO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesMO.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesMO.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesP.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesP.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesR.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesR.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesS.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesS.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesTU_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesTU.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesTU.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' A new list needs its own matching handler with a Handles clause; without one, this class
    ''' does not react to selections in that list.
    ''' </summary>
    Private Sub ListeVerbesV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListeVerbesV.SelectedIndexChanged
        TrouverVerbeG1(ListeVerbesV.SelectedItem.ToString)
    End Sub
End Class
