''' <summary>
''' Shows the conjugation of one verb in a rich text box, one tense per button, with the endings or
''' auxiliaries coloured. The load handler reads the infinitive from
''' ModuleTroisiemeGroupe.Aconjuguer and derives from it the radical, the participle and the first
''' letter stored in premiereL. The click handlers for simple tenses join pronoun, radical and a
''' fixed-width ending on each line and then colour the last characters before every line feed. The
''' compound tense handlers join pronoun, auxiliary and participle, then search for each auxiliary
''' in order and colour it blue. Because the click handlers read the text boxes and premiereL, the
''' load handler must run before any of them.
''' </summary>
Public Class TroisiemeSavoir
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow the six persons; index 6 is the elided first-person form, used instead
    ''' of index 0 when the infinitive starts with a vowel. The trailing tabs make the pronouns
    ''' roughly the same width so the verb forms line up.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(sender As System.Object, e As System.EventArgs) Handles present.Click
        Dim SuppSoulig As Integer
        Dim ConjVerbe As String
        Dim ind As Integer
        ' Every ending is padded with spaces to five characters, so one fixed-length selection
        ' later covers each ending exactly.
        Dim termIf() As String = New String() {"ais  ", "ais  ", "ait  ", "avons", "avez ", "avent"}

        ConjVerbe = ""
        For ind = 0 To 5
            ' Only the first person gets the elided pronoun. Only lowercase a, e, i, o, u and é
            ' are tested, so an infinitive starting with a capital or another accented vowel keeps
            ' "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind = 0 Then
                ConjVerbe = ConjVerbe & pronom(6) & vbTab & radical.Text & termIf(ind) & vbNewLine
            Else
                ConjVerbe = ConjVerbe & pronom(ind) & vbTab & radical.Text & termIf(ind) & vbNewLine
            End If
        Next
        Conjugaison.Text = ConjVerbe

        ' InStr is 1-based and returns 0 when no further line feed exists, which ends the loop.
        ' Each search starts one past the last hit, so every line is visited once.
        SuppSoulig = 1
        Do While SuppSoulig <> 0
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, vbLf)
            If SuppSoulig = 0 Then Exit Do
            ' Select takes a 0-based start. For a line feed at 1-based position 20, the start is
            ' 14 and the length is 5, which covers the five characters just before the line feed.
            ' That is the padded ending, together with any trailing spaces.
            Conjugaison.Select(SuppSoulig - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click(sender As System.Object, e As System.EventArgs) Handles imparfait.Click
        Dim SuppSoulig As Integer
        Dim ConjVerbe As String
        Dim ind As Integer
        ' The imperfect endings are padded to seven characters ("avaient" sets the width), which
        ' matches the Select(p - 8, 7) below.
        Dim termIf() As String = New String() {"avais  ", "avais  ", "avait  ", "avions ", "aviez  ", "avaient"}

        ConjVerbe = ""
        For ind = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind = 0 Then
                ConjVerbe = ConjVerbe & pronom(6) & vbTab & radical.Text & termIf(ind) & vbNewLine
            Else
                ConjVerbe = ConjVerbe & pronom(ind) & vbTab & radical.Text & termIf(ind) & vbNewLine
            End If
        Next

        Conjugaison.Text = ConjVerbe

        SuppSoulig = 1
        Do While SuppSoulig <> 0
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, vbLf)
            If SuppSoulig = 0 Then Exit Do
            Conjugaison.Select(SuppSoulig - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(sender As System.Object, e As System.EventArgs) Handles futur.Click
        Dim SuppSoulig As Integer
        Dim ConjVerbe As String
        Dim ind As Integer
        ' Padded to six characters, which matches the Select(p - 7, 6) below.
        Dim termIf() As String = New String() {"aurai ", "auras ", "aura  ", "aurons", "aurez ", "auront"}

        ConjVerbe = ""
        For ind = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind = 0 Then
                ConjVerbe = ConjVerbe & pronom(6) & vbTab & radical.Text & termIf(ind) & vbNewLine
            Else
                ConjVerbe = ConjVerbe & pronom(ind) & vbTab & radical.Text & termIf(ind) & vbNewLine
            End If
        Next

        Conjugaison.Text = ConjVerbe

        SuppSoulig = 1
        Do While SuppSoulig <> 0
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, vbLf)
            If SuppSoulig = 0 Then Exit Do
            Conjugaison.Select(SuppSoulig - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(sender As System.Object, e As System.EventArgs) Handles imperatif.Click
        Dim SuppSoulig As Integer
        Dim ConjVerbe As String
        Dim ind As Integer
        ' The imperative has only three persons and no pronoun, so each line is just radical plus
        ' ending and the vowel test is not needed.
        Dim termIf() As String = New String() {"ache  ", "achons", "achez "}

        ConjVerbe = ""
        For ind = 0 To 2
            ConjVerbe = ConjVerbe & radical.Text & termIf(ind) & vbNewLine
        Next
        Conjugaison.Text = ConjVerbe

        SuppSoulig = 1
        Do While SuppSoulig <> 0
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, vbLf)
            If SuppSoulig = 0 Then Exit Do
            Conjugaison.Select(SuppSoulig - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(sender As System.Object, e As System.EventArgs) Handles PasseSimple.Click
        Dim SuppSoulig, ind As Integer
        Dim ConjVerbe, radicalAlt As String
        Dim termIf() As String = New String() {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}

        ' Substring here needs a radical of at least one character.
        radicalAlt = radical.Text.Substring(0, Len(radical.Text) - 1)

        ConjVerbe = ""
        For ind = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind = 0 Then
                ConjVerbe = ConjVerbe & pronom(6) & vbTab & radical.Text & termIf(ind) & vbNewLine
            Else
                ConjVerbe = ConjVerbe & pronom(ind) & vbTab & radical.Text & termIf(ind) & vbNewLine
            End If
        Next
        Conjugaison.Text = ConjVerbe

        SuppSoulig = 1
        Do While SuppSoulig <> 0
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, vbLf)
            If SuppSoulig = 0 Then Exit Do
            Conjugaison.Select(SuppSoulig - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(sender As System.Object, e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary keeps its trailing space, so the blue selection below includes that
        ' space.
        Dim premComp() As String = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local table starts with the elided pronoun for every verb and has no vowel test,
        ' unlike the shared pronom array.
        Dim pronomTemp() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbeMontre As String
        Dim ind, SuppSoulig As Integer
        Dim longMot As Integer

        verbeMontre = ""
        For ind = 0 To 5
            verbeMontre = verbeMontre & pronomTemp(ind) & vbTab & premComp(ind) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbeMontre

        SuppSoulig = 1
        For ind = 0 To 5
            ' Each search starts just past the previous match, so the auxiliaries are found in
            ' line order. A short form such as "a " is therefore looked for only after "as " on
            ' the second line.
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, premComp(ind))
            longMot = premComp(ind).Length
            ' InStr gives a 1-based position and Select wants 0-based, hence the minus one. The
            ' length comes from the searched string itself, so different auxiliary widths need no
            ' padding.
            Conjugaison.Select(SuppSoulig - 1, longMot)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(sender As System.Object, e As System.EventArgs) Handles PlusParfait.Click
        ' This follows the same pattern as the passé composé, with imperfect auxiliaries of
        ' varying length located by search rather than by fixed offsets.
        Dim premComp() As String = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomTemp() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbeMontre As String
        Dim ind, SuppSoulig As Integer
        Dim longMot As Integer

        verbeMontre = ""
        For ind = 0 To 5
            verbeMontre = verbeMontre & pronomTemp(ind) & vbTab & premComp(ind) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbeMontre

        SuppSoulig = 1
        For ind = 0 To 5
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, premComp(ind))
            longMot = premComp(ind).Length
            Conjugaison.Select(SuppSoulig - 1, longMot)
            Conjugaison.SelectionColor = Color.Blue
        Next


    End Sub
    Private Sub PasseAnterieur_Click(sender As System.Object, e As System.EventArgs) Handles PasseAnterieur.Click
        ' This follows the same search-and-colour pattern, with past historic auxiliaries.
        Dim premComp() As String = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomTemp() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbeMontre As String
        Dim ind, SuppSoulig As Integer
        Dim longMot As Integer

        verbeMontre = ""
        For ind = 0 To 5
            verbeMontre = verbeMontre & pronomTemp(ind) & vbTab & premComp(ind) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbeMontre

        SuppSoulig = 1
        For ind = 0 To 5
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, premComp(ind))
            longMot = premComp(ind).Length
            Conjugaison.Select(SuppSoulig - 1, longMot)
            Conjugaison.SelectionColor = Color.Blue
        Next


    End Sub

    Private Sub FuturAnterieur_Click(sender As System.Object, e As System.EventArgs) Handles FuturAnterieur.Click
        ' This follows the same search-and-colour pattern, with future auxiliaries.
        Dim premComp() As String = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomTemp() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbeMontre As String
        Dim ind, SuppSoulig As Integer
        Dim longMot As Integer

        verbeMontre = ""
        For ind = 0 To 5
            verbeMontre = verbeMontre & pronomTemp(ind) & vbTab & premComp(ind) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbeMontre

        SuppSoulig = 1
        For ind = 0 To 5
            SuppSoulig = InStr(SuppSoulig + 1, Conjugaison.Text, premComp(ind))
            longMot = premComp(ind).Length
            Conjugaison.Select(SuppSoulig - 1, longMot)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub TroisiemeSavoir_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        ' The last five characters of the infinitive are dropped, so a 10-character infinitive
        ' gives a 5-character radical. An infinitive shorter than five characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)

        ' The participle shown by the compound tenses is always the radical plus "u".
        participe.Text = radical.Text & "u"

        ' This stores the first letter for the elision test in the simple tense handlers. It
        ' requires a non-empty infinitive.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub BtnSubjonctif_Click(sender As System.Object, e As System.EventArgs) Handles BtnSubjonctif.Click
        ' This opens TroisiemeSavoirS alongside this form without closing this one.
        TroisiemeSavoirS.Show()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' TroisiemeSavoirS is closed first, so a subjunctive window opened from here does not stay
        ' open after this form closes.
        TroisiemeSavoirS.Close()
        Me.Close()
    End Sub


End Class
