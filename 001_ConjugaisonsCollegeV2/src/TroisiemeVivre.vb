''' <summary>
''' Fills the Conjugaison rich text box with six-person tables for a verb whose last four infinitive
''' letters are replaced by fixed endings. It then colours the ending of each simple tense red and
''' the auxiliary of each compound tense blue. Verbes_SelectedIndexChanged and the Activated handler
''' derive radical, participe and premiereL from the infinitive, and every tense button reads those
''' values, so one of those handlers must run before a tense is clicked. Simple tenses take their
''' pronouns from the class-level pronom array, while compound tenses declare their own. The
''' subjunctive is shown by TroisiemeVivreS, which this form opens and closes.
''' </summary>
Public Class TroisiemeVivre
    ''' <summary>
    ''' First character of the infinitive. It is set by the selection and Activated handlers and
    ''' compared with lowercase vowels and "é" to choose "j'" over "je" in the first row.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim compteur As Integer
        Dim resultat As String
        ' Each ending is padded with trailing spaces to five characters, so the highlight loop
        ' below can select a fixed width before every line break.
        Dim finic() As String = {"is   ", "is   ", "it   ", "ivons", "ivez ", "ivent"}
        Dim position As Integer
        resultat = ""
        'premiere lettre du verbe 
        For compteur = 0 To 5
            ' Only row 0 can elide. pronom(6) is "j'" with the same tab padding as "je", so the
            ' columns still line up.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & finic(compteur) & vbNewLine
            Else
                ' Each row is pronoun, tab, radical, padded ending and line break. For example,
                ' radical "v" gives "tu" plus tabs plus "vis   ".
                resultat = resultat & pronom(compteur) & vbTab & radical.Text & finic(compteur) & vbNewLine
            End If
        Next
        Conjugaison.Text = resultat
        position = 1
        ' InStr is 1-based, so a line feed found at p sits at index p - 1. The five-character
        ' ending then occupies indices p - 6 to p - 2, which assumes the ending directly precedes
        ' the line feed in the control's text.
        Do While position <> 0
            ' Each search starts one past the previous line feed, so successive rows are found in
            ' order.
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            ' The loop leaves once no line feed remains, after the sixth row has been coloured.
            If position = 0 Then
                Exit Do
            End If
            Conjugaison.Select(position - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim compteur As Integer
        Dim resultat As String
        ' Endings are padded to seven characters, matching the width selected at position - 8
        ' below.
        Dim finic() As String = {"ivais  ", "ivais  ", "ivait  ", "ivions ", "iviez  ", "ivaient"}
        Dim position As Integer
        resultat = ""
        'premiere lettre du verbe 
        For compteur = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & finic(compteur) & vbNewLine
            Else
                resultat = resultat & pronom(compteur) & vbTab & radical.Text & finic(compteur) & vbNewLine
            End If
        Next
        Conjugaison.Text = resultat
        position = 1
        Do While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit Do
            End If
            ' Seven-character ending ending just before the line feed: indices p - 8 to p - 2.
            Conjugaison.Select(position - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim compteur As Integer
        Dim resultat As String
        ' Endings are padded to six characters, matching Select(position - 7, 6).
        Dim finic() As String = {"ivrai ", "ivras ", "ivra  ", "ivrons", "ivrez ", "ivront"}
        Dim position As Integer
        resultat = ""
        'premiere lettre du verbe 
        For compteur = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & finic(compteur) & vbNewLine
            Else
                resultat = resultat & pronom(compteur) & vbTab & radical.Text & finic(compteur) & vbNewLine
            End If
        Next
        Conjugaison.Text = resultat
        position = 1
        Do While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit Do
            End If
            Conjugaison.Select(position - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim compteur As Integer
        Dim resultat As String
        ' The imperative has no pronouns and only three rows, but the endings keep the same
        ' five-character width as the present tense.
        Dim finic() As String = {"is   ", "ivons", "ivez "}
        Dim position As Integer
        resultat = ""
        For compteur = 0 To 2
            ' Each row is the radical and the ending only, so the line feed still directly follows
            ' the padded ending.
            resultat = resultat & radical.Text & finic(compteur) & vbNewLine
        Next
        Conjugaison.Text = resultat
        position = 1
        Do While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit Do
            End If
            Conjugaison.Select(position - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim compteur As Integer
        Dim resultat As String
        ' These endings start with "écu" and are appended to the full radical. For example,
        ' radical "v" gives "vécus" and "vécurent".
        Dim finic() As String = {"écus   ", "écus   ", "écut   ", "écûmes ", "écûtes ", "écurent"}
        Dim position As Integer
        Dim rad As String
        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        resultat = ""
        'premiere lettre du verbe 
        For compteur = 0 To 5
            ' Same elision rule as the present tense: only the first row switches to pronom(6).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & finic(compteur) & vbNewLine
            Else
                resultat = resultat & pronom(compteur) & vbTab & radical.Text & finic(compteur) & vbNewLine
            End If
        Next
        Conjugaison.Text = resultat
        position = 1
        Do While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit Do
            End If
            ' Seven-character width, matching the padded endings above.
            Conjugaison.Select(position - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary form keeps a trailing space that separates it from participe; that space
        ' is included in the blue selection.
        Dim auxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local pronom hides the class field. Its first entry is "j'" in every case, because
        ' every auxiliary form here begins with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim nbc As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim chaine As String
        chaine = ""
        For nbc = 0 To 5
            chaine = chaine & pronom(nbc) & vbTab & auxiliaire(nbc) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        position = 1
        For nbc = 0 To 5
            ' The binary-compare search starts one past the previous match, so each row's
            ' auxiliary is located after the row before it. position - 1 converts the 1-based
            ' result to the 0-based index that Select expects.
            position = InStr(position + 1, Conjugaison.Text, auxiliaire(nbc), CompareMethod.Binary)
            longueur = auxiliaire(nbc).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same layout as the passé composé, with a different set of auxiliary forms.
        Dim auxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim nbc As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim chaine As String
        chaine = ""
        For nbc = 0 To 5
            chaine = chaine & pronom(nbc) & vbTab & auxiliaire(nbc) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        position = 1
        For nbc = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, auxiliaire(nbc), CompareMethod.Binary)
            longueur = auxiliaire(nbc).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The auxiliary forms here also begin with a vowel, so the local pronom list again starts
        ' with "j'".
        Dim auxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim nbc As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim chaine As String
        chaine = ""
        For nbc = 0 To 5
            chaine = chaine & pronom(nbc) & vbTab & auxiliaire(nbc) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        position = 1
        For nbc = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, auxiliaire(nbc), CompareMethod.Binary)
            longueur = auxiliaire(nbc).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' The local pronom starts with "j'" because every auxiliary form here begins with a vowel.
        Dim auxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim nbc As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim chaine As String
        chaine = ""
        For nbc = 0 To 5
            chaine = chaine & pronom(nbc) & vbTab & auxiliaire(nbc) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        position = 1
        For nbc = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, auxiliaire(nbc), CompareMethod.Binary)
            longueur = auxiliaire(nbc).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer keeps the chosen infinitive, so the Activated handler rebuilds the same verb
        ' later.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last four characters: "vivre" becomes "v". The infinitive must have at least
        ' four characters, or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle is the radical plus "écu": "v" gives "vécu".
        participe.Text = radical.Text + "écu"
        ' Only the first character is kept, for the elision check in the simple tenses.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeVivre_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Every activation reloads the verb from Aconjuguer, so radical, participe and premiereL
        ' match it when this form is returned to.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "écu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    ''' <summary>
    ''' Seven entries: the six persons in order, plus "j'" at index 6 for elision. The tab counts
    ''' pad shorter pronouns so the verb column aligns.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive table in TroisiemeVivreS.
        TroisiemeVivreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the companion form first, then this one.
        TroisiemeVivreS.Close()
        Me.Close()
    End Sub
End Class
