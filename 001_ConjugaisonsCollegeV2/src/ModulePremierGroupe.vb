''' <summary>
''' Shared with every first-group form: each one reads AconjuguerG1 in its Activated handler.
''' </summary>
Module ModulePremierGroupe

    'Déclaration de la variable AconjuguerG1 (verbe du premier groupe à conjuguer)
    Public AconjuguerG1 As String

    ''' <summary>
    ''' Takes an entry of the alphabetical lists as it stands, e.g. "arriver* --> chanter": the verb
    ''' before the arrow (its "*" kept, it means être) is stored in AconjuguerG1, and the form of the
    ''' model verb after the arrow is shown.
    ''' </summary>
    Sub TrouverVerbeG1(ByVal entree As String)
        Dim morceaux() As String = entree.Split(New String() {"-->"}, StringSplitOptions.None)
        AconjuguerG1 = morceaux(0).Trim
        Select Case morceaux(1).Trim
            Case "chanter" : Montrer(PremierGroupeN)
            Case "avancer" : Montrer(PremierGroupeCer)
            Case "manger" : Montrer(PremierGroupeGer)
            Case "nettoyer" : Montrer(PremierGroupeYer)
            Case "appeler" : Montrer(PremierGroupeEler)
            Case "geler" : Montrer(PremierGroupeElerExceptions)
            Case "jeter" : Montrer(PremierGroupeEter)
            Case "acheter" : Montrer(PremierGroupeETerExceptions)
        End Select
    End Sub

    ''' <summary>
    ''' Hidden and shown again, a form already open comes to the front and is activated, so that its
    ''' Activated handler reloads the new verb; some window managers refuse Activate from a program.
    ''' </summary>
    Private Sub Montrer(ByVal fenetre As Form)
        fenetre.Hide()
        fenetre.Show()
    End Sub

End Module
