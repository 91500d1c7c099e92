''' <summary>
''' Sends a verb chosen in any of fourteen list controls to ModuleDeuxiemeGroupe.TrouverVerbeG2,
''' passing the chosen item's text as the only argument. Each handler is bound to one control's
''' SelectedIndexChanged event through its Handles clause. The class keeps no state of its own, and
''' all work after a selection happens in that module.
''' </summary>
Public Class DeuxiemeGroupeAutres

    ''' <summary>
    ''' The handler reads SelectedItem without a check, so it relies on an item being selected
    ''' whenever the event is raised. The item's ToString text is what TrouverVerbeG2 receives.
    ''' </summary>
    Private Sub ListeVerbesA_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesA.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesA.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesB.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesB.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesC_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesC.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesC.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' The method name reads ListeVerbeD while the control is ListeVerbesD. Only the Handles clause
    ''' decides which event calls the method, so the name has no effect.
    ''' </summary>
    Private Sub ListeVerbeD_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesD.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesD.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesE_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesE.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesE.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesF_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesF.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesF.SelectedItem.ToString)
    End Sub

    ''' <summary>
    ''' This list, like LM, NO and TU below, has several letters in its name but forwards its
    ''' selection exactly as the single-letter lists do.
    ''' </summary>
    Private Sub ListeVerbesGHIJ_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesGHIJ.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesGHIJ.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesLM_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesLM.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesLM.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesNO_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesNO.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesNO.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesP_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesP.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesP.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesR_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesR.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesR.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesS.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesS.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesTU_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesTU.SelectedIndexChanged
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesTU.SelectedItem.ToString)
    End Sub

    Private Sub ListeVerbesV_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListeVerbesV.SelectedIndexChanged
        ' To add a list, add another method like this one with its own Handles clause, because no
        ' shared handler covers the lists.
        ModuleDeuxiemeGroupe.TrouverVerbeG2(ListeVerbesV.SelectedItem.ToString)
    End Sub
End Class
