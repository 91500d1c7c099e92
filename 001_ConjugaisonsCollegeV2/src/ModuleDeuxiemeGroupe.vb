''' <summary>
''' Shared with the second-group forms: DeuxiemeGroupeN and DeuxiemeGroupeNS read AconjuguerG2 in
''' their Activated handlers.
''' </summary>
Module ModuleDeuxiemeGroupe

    'Déclaration de la variable AconjuguerG2 (verbe du deuxième groupe à conjuguer)
    Public AconjuguerG2 As String

    ''' <summary>
    ''' Takes an entry of DeuxiemeGroupeAutres's lists as it stands and shows it in DeuxiemeGroupeN.
    ''' A pronominal verb ("se réjouir") is conjugated with être, so it becomes "réjouir*".
    ''' </summary>
    Sub TrouverVerbeG2(ByVal entree As String)
        Dim verbe As String = entree.Trim
        If verbe.StartsWith("se ") Then
            verbe = verbe.Substring(3).Trim & "*"
        End If
        AconjuguerG2 = verbe
        ' Hidden and shown again, a form already open comes to the front and its Activated handler
        ' reloads the verb.
        DeuxiemeGroupeN.Hide()
        DeuxiemeGroupeN.Show()
    End Sub

End Module
