''' <summary>
''' Conjugates the verb chosen in the Verbes list or passed in through the shared Aconjuguer value.
''' It writes one line per person into the Conjugaison box for the indicative tenses and the
''' imperative. The list handler and the Activated handler both derive the stem, the participle and
''' the first letter, and every tense button then reads these. Simple tenses join a pronoun to the
''' stem plus an ending and colour the ending red. Compound tenses join a pronoun, an auxiliary and
''' the participle and colour the auxiliary blue. Other buttons show the subjunctive form or close
''' both forms.
''' </summary>
Public Class TroisiemeConclure
    ''' <summary>
    ''' First character of the current infinitive, set whenever a verb is loaded; the simple tenses
    ''' compare it with lowercase vowels and é, so a capital or any other letter keeps je.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Six subject pronouns in person order, with the elided j' stored at index 6 so it can replace
    ''' index 0; the differing numbers of tabs pad pronouns of different lengths.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Every ending is padded with spaces to four characters so the colouring loop can select a
        ' fixed width.
        Dim terminaisons() As String = {"us  ", "us  ", "ut  ", "uons", "uez ", "uent"}
        Dim a As String = ""
        For i = 0 To 5
            ' Only the first person is elided, and only after a lowercase vowel or é; for example,
            ' an infinitive starting with e gives j' on the first line and tu on the second.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                a = a & pronom(6) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                a = a & pronom(i) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par le caractère ...
        Dim debut As Integer = 1    'Indice du début du match
        Do While debut <> 0
            ' InStr is 1-based and returns 0 once no line feed remains; each search starts just
            ' past the previous line feed, so each line is visited once.
            debut = InStr(debut + 1, Conjugaison.Text, vbLf)
            ' Leaving here stops Select from being called with a start before the text once the
            ' search fails.
            If debut = 0 Then Exit Do
            ' The line feed at 1-based position debut sits at 0-based index debut - 1, so
            ' Select(debut - 5, 4) takes the four characters just before it, which is the padded
            ' ending when the box holds each line break as one character; a line feed at position
            ' 20 selects indices 15 to 18.
            Conjugaison.Select(debut - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim terminaisons() As String = {"uais  ", "uais  ", "uait  ", "uions ", "uiez  ", "uaient"}
        Dim a As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                a = a & pronom(6) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                a = a & pronom(i) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par le caractère ...
        Dim debut As Integer = 1    'Indice du début du match
        Do While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, vbLf)
            If debut = 0 Then Exit Do
            ' Imperfect endings are six characters wide, hence an offset of 7 and a length of 6.
            Conjugaison.Select(debut - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim terminaisons() As String = {"urai ", "uras ", "ura  ", "urons", "urez ", "uront"}
        Dim a As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                a = a & pronom(6) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                a = a & pronom(i) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par le caractère ...
        Dim debut As Integer = 1    'Indice du début du match
        Do While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, vbLf)
            If debut = 0 Then Exit Do
            ' Future endings are five characters wide, hence an offset of 6 and a length of 5.
            Conjugaison.Select(debut - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim terminaisons() As String = {"us  ", "uons", "uez "}
        Dim a As String = ""
        ' The imperative has three persons and no pronouns, so each line is the stem plus an
        ' ending; the four-character width matches the present tense colouring.
        For i = 0 To 2
            a = a & radical.Text & terminaisons(i) & vbCrLf
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par le caractère ...
        Dim debut As Integer = 1    'Indice du début du match
        Do While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, vbLf)
            If debut = 0 Then Exit Do
            Conjugaison.Select(debut - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        Dim i As Integer
        Dim terminaisons() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim radicalsimple As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim a As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                a = a & pronom(6) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                a = a & pronom(i) & Chr(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par le caractère ...
        Dim debut As Integer = 1    'Indice du début du match
        Do While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, vbLf)
            If debut = 0 Then Exit Do
            ' Passé simple endings are padded to five characters, matching the offset of 6 and the
            ' length of 5.
            Conjugaison.Select(debut - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim terminaisons() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This list starts with j' for the first person without checking premiereL, because every
        ' auxiliary used here begins with a vowel.
        Dim pronomP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, k, taille As Integer
        Dim a As String
        a = ""
        For i = 0 To 5
            ' The auxiliary comes before the participle, and its trailing space separates the two
            ' words and is counted in the blue selection.
            a = a & pronomP(i) & Chr(9) & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par la chaine de caractères ...

        j = 1
        For k = 0 To 5
            ' Each search starts one character past the previous match, so the k-th auxiliary is
            ' looked for only after the lines before it.
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            taille = terminaisons(k).Length()
            ' j - 1 turns the 1-based InStr position into the 0-based start that Select expects;
            ' the length covers the auxiliary and its space.
            Conjugaison.Select(j - 1, taille)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisons() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, k, taille As Integer
        Dim a As String
        a = ""
        For i = 0 To 5
            a = a & pronomP(i) & Chr(9) & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par la chaine de caractères ...

        j = 1
        For k = 0 To 5
            ' avais appears on the first two lines; because the second search begins after the
            ' first match, it finds the tu line rather than the je line again.
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            taille = terminaisons(k).Length()
            Conjugaison.Select(j - 1, taille)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim terminaisons() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, k, taille As Integer
        Dim a As String
        a = ""
        For i = 0 To 5
            a = a & pronomP(i) & Chr(9) & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par la chaine de caractères ...

        j = 1
        For k = 0 To 5
            ' The repeated eus on the first two lines is handled the same way, by searching past
            ' the previous match.
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            taille = terminaisons(k).Length()
            Conjugaison.Select(j - 1, taille)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim terminaisons() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, k, taille As Integer
        Dim a As String
        a = ""
        For i = 0 To 5
            a = a & pronomP(i) & Chr(9) & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = a
        'Coloriage uniquement des matchs débutés par la chaine de caractères ...

        j = 1
        For k = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            taille = terminaisons(k).Length()
            Conjugaison.Select(j - 1, taille)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub radical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radical.Click

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the choice in the shared Aconjuguer, so the Activated handler reloads the same
        ' verb the next time this form comes to the front.
        Aconjuguer = infinitif.Text
        ' The stem is the infinitive minus its last three characters, and the participle adds u;
        ' exclure (7 characters) gives excl and exclu, and an infinitive under three characters
        ' makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeConclure_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = Aconjuguer           'la chaîne construite est mutualisée, chaque forme du verbe peut la récupérer
        ' Repeats the derivation done on list selection, so the tense buttons see the same stem,
        ' participle and first letter however the verb arrived; it runs on every activation.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the subjunctive form TroisiemeConclureS through its default instance.
        TroisiemeConclureS.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form before this one, so it is not left open on its own.
        TroisiemeConclureS.Close()
        Me.Close()
    End Sub
End Class
