''' <summary>
''' Displays the conjugation of the verbs in the asseoir pattern in the rich text box Conjugaison,
''' one tense per button. Choosing a verb in Verbes, or activating the window, fills infinitif,
''' radical, participe and the first letter premiereL. Each simple-tense handler then joins a
''' pronoun, the radical and an ending on each line, and paints the endings red by finding each line
''' break. The compound-tense handlers join a pronoun, an auxiliary and participe, and paint the
''' auxiliaries blue. The infinitive is shared with the other asseoir windows through Aconjuguer,
''' and one button closes all of those windows together.
''' </summary>
Public Class TroisiemeAsseoir


    ''' <summary>
    ''' First character of the infinitive. When it is a vowel or "é", the first person singular uses
    ''' the elided pronoun at index 6.
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the verb forms line up in the box. Index 6 is the elided "j' ",
    ''' which is used only in place of index 0.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    Private Sub present_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles present.Click

        Dim compte As Integer
        Dim champ As String
        ' Every ending is padded to 5 characters, so the highlight below can count back a fixed
        ' width from each line break.
        Dim verbe() As String = {"ois  ", "ois  ", "oit  ", "oyons", "oyez ", "oient"}
        champ = ""
        For compte = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                champ = champ & pronom(6) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            Else
                champ = champ & pronom(compte) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            End If

        Next
        Conjugaison.Text = champ
        ' The search starts at position 2 and moves past each line break it finds. It stops when
        ' InStr returns 0, after the last line.
        compte = 1
        Do While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, vbLf)
            If compte = 0 Then
                Exit Do
            End If

            ' InStr is 1-based, so the break is at index compte-1 and the 5-character ending
            ' starts at compte-6. For example, the line "j' ", 3 tabs, "ass", "ois  " puts the
            ' break at InStr 15, which selects indices 9 to 13, "ois  ". This assumes each line
            ' ends with a single LF in the control's text.
            Conjugaison.Select(compte - 6, 5)
            Conjugaison.SelectionColor = Color.Red


        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim champ As String
        Dim compte As Integer
        ' The endings are padded to 7 characters, the length of "oyaient", so the selection below
        ' uses compte-8 and a length of 7.
        Dim verbe() As String = {"oyais  ", "oyais  ", "oyait  ", "oyions ", "oyiez  ", "oyaient"}
        champ = ""
        For compte = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                champ = champ & pronom(6) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            Else
                champ = champ & pronom(compte) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            End If

        Next
        Conjugaison.Text = champ
        compte = 1

        Do While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, vbLf)
            If compte = 0 Then
                Exit Do
            End If

            ' The offsets match the 7-character ending width, by the same count as in the present
            ' tense.
            Conjugaison.Select(compte - 8, 7)
            Conjugaison.SelectionColor = Color.Red


        Loop

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        Dim champ As String
        Dim compte As Integer
        ' The endings are padded to 6 characters, so the selection below uses compte-7 and a
        ' length of 6.
        Dim verbe() As String = {"oirai ", "oiras ", "oira  ", "oirons", "oirez ", "oiront"}
        champ = ""
        For compte = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                champ = champ & pronom(6) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            Else
                champ = champ & pronom(compte) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            End If

        Next
        Conjugaison.Text = champ
        compte = 1

        Do While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, vbLf)
            If compte = 0 Then
                Exit Do

            End If
            ' The offsets match the 6-character futur ending width.
            Conjugaison.Select(compte - 7, 6)
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        Dim champ As String
        Dim compte As Integer
        ' The imperative has three persons and no pronouns, so each line is only the radical and a
        ' 5-character ending.
        Dim verbe() As String = {"ois  ", "oyons", "oyez "}
        champ = ""
        For compte = 0 To 2

            champ = champ & radical.Text & (verbe(compte)) & vbNewLine

        Next
        Conjugaison.Text = champ
        compte = 1

        Do While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, vbLf)
            If compte = 0 Then
                Exit Do
            End If

            ' The endings are 5 characters wide, as in the present tense, so the same offsets
            ' apply.
            Conjugaison.Select(compte - 6, 5)
            Conjugaison.SelectionColor = Color.Red


        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        Dim champ, rac As String
        Dim compte As Integer
        ' The endings are padded to 5 characters, which matches the selection of compte-6 and a
        ' length of 5 below.
        Dim verbe() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        rac = radical.Text.Substring(0, Len(radical.Text) - 1)
        champ = ""
        For compte = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then

                champ = champ & (pronom(6)) & vbTab & radical.Text & (verbe(compte)) & vbNewLine
            Else
                champ = champ & (pronom(compte)) & vbTab & radical.Text & (verbe(compte)) & vbNewLine

            End If

        Next
        Conjugaison.Text = champ

        compte = 1

        Do While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, vbLf)
            If compte = 0 Then
                Exit Do
            End If

            Conjugaison.Select(compte - 6, 5)
            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        ' Each auxiliary keeps a trailing space. This separates it from the participle and is part
        ' of the text that is found and painted.
        Dim auxilliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field and always begins with "j' ", because every form of
        ' avoir starts with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim champ As String
        Dim compte, longueChaine, position As Integer

        champ = ""
        For compte = 0 To 5

            champ = champ & pronom(compte) & vbTab & auxilliaire(compte) & participe.Text & vbNewLine

        Next
        Conjugaison.Text = champ
        compte = 1

        ' Each search starts just after the previous match. A repeated form, such as "avais " on
        ' two lines, is therefore found on its own line and not again on the first.
        For position = 0 To 5
            ' position va sélectionner dans le tableau la chaîne "ai... ","as... " etc..
            compte = InStr(compte + 1, Conjugaison.Text, auxilliaire(position))
            longueChaine = auxilliaire(position).Length
            ' InStr gives a 1-based position, so subtracting 1 gives the 0-based index that Select
            ' needs.
            Conjugaison.Select(compte - 1, longueChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        ' The two "avais " entries are told apart only by the search moving forward in the loop
        ' below.
        Dim auxilliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim champ As String
        Dim compte, longueChaine, position As Integer

        champ = ""
        For compte = 0 To 5

            champ = champ & pronom(compte) & vbTab & auxilliaire(compte) & participe.Text & vbNewLine

        Next
        Conjugaison.Text = champ
        compte = 1

        For position = 0 To 5
            ' position va sélectionner dans le tableau la chaîne "ai... ","as... " etc..
            compte = InStr(compte + 1, Conjugaison.Text, auxilliaire(position))
            longueChaine = auxilliaire(position).Length
            ' The selection is painted blue over exactly the auxiliary's length, including its
            ' trailing space.
            Conjugaison.Select(compte - 1, longueChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub


    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        ' These are the passé simple forms of avoir, built and painted the same way as in
        ' PasseCompose.
        Dim auxilliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim champ As String
        Dim compte, longueChaine, position As Integer

        champ = ""
        For compte = 0 To 5

            champ = champ & pronom(compte) & vbTab & auxilliaire(compte) & participe.Text & vbNewLine

        Next
        Conjugaison.Text = champ
        compte = 1

        For position = 0 To 5
            ' position va sélectionner dans le tableau la chaîne "ai... ","as... " etc..
            compte = InStr(compte + 1, Conjugaison.Text, auxilliaire(position))
            longueChaine = auxilliaire(position).Length
            Conjugaison.Select(compte - 1, longueChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        ' These are the futur forms of avoir, built and painted the same way as in PasseCompose.
        Dim auxilliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim champ As String
        Dim compte, longueChaine, position As Integer

        champ = ""
        For compte = 0 To 5

            champ = champ & pronom(compte) & vbTab & auxilliaire(compte) & participe.Text & vbNewLine

        Next
        Conjugaison.Text = champ
        compte = 1

        For position = 0 To 5
            ' position va sélectionner dans le tableau la chaîne "ai... ","as... " etc..
            compte = InStr(compte + 1, Conjugaison.Text, auxilliaire(position))
            longueChaine = auxilliaire(position).Length
            Conjugaison.Select(compte - 1, longueChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The selected item becomes the infinitive and is stored in Aconjuguer for the other
        ' asseoir windows.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' The last four letters, "eoir", are removed: "asseoir" gives "ass" and "rasseoir" gives
        ' "rass". An infinitive shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle is the radical plus "is", for example "assis" or "rassis".
        participe.Text = radical.Text & "is"
        ' "rasseoir" gives "r", so its first line keeps "je ".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub AutreC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutreC.Click
        'Variable qui contient le verbe à conjuguer
        ' "Aconjuguer" a été déclarée dans ModuleTroisiemeGroupe
        Aconjuguer = infinitif.Text
        ' The current infinitive is stored before the second asseoir window opens, so that window
        ' can read it.
        TroisiemeAsseoir2.Show()
    End Sub

    Private Sub TroisiemeAsseoir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Réception de "Aconjuguer" (chaîne "asseoir" ou "rasseoir") qui provient de la
        ' fenêtre TroisiemeAsseoir2.vb
        infinitif.Text = Aconjuguer
        Aconjuguer = infinitif.Text
        ' The derived fields are rebuilt each time this window gains focus, so a verb changed in
        ' TroisiemeAsseoir2 is used by the next tense clicked.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive window, which is a separate form.
        TroisiemeAsseoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Lorsque ce bouton est actionné, toutes les fenêtres d'asseoir sont fermées
        TroisiemeAsseoirS.Close()
        TroisiemeAsseoir2S.Close()
        ' The companion windows are closed before this one closes itself.
        TroisiemeAsseoir2.Close()
        Me.Close()

    End Sub
End Class
