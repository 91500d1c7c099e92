''' <summary>
''' Displays French conjugation tables for first-group verbs ending in "eter" that take a grave
''' accent, writing each tense into the Conjugaison rich text box and colouring part of every line.
''' The infinitive comes either from the Verbes list or from ModulePremierGroupe.AconjuguerG1 when
''' the form is activated. It sets radical.Text (the infinitive minus its last four letters),
''' participe.Text and the premiereL field. Each tense button joins a pronoun, the radical or an
''' auxiliary, and an ending from a local array, so one of those two handlers must run before any
''' tense is shown. Simple tenses colour the padded ending red, and compound tenses colour the
''' auxiliary blue.
''' </summary>
Public Class PremierGroupeETerExceptions
    ''' <summary>
    ''' First character of the infinitive, set by Verbes_SelectedIndexChanged or the Activated
    ''' handler; the simple-tense handlers test it to choose between index 0 ("je") and index 6
    ''' ("j'") of pronom.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow the six persons in order; index 6 is the elided form used in place of
    ''' index 0 when premiereL is one of the listed vowels.
    ''' </summary>
    Dim pronom() As String = New String() {"je " + ControlChars.Tab + ControlChars.Tab, _
                                           "tu " + ControlChars.Tab + ControlChars.Tab, _
                                           "il, elle, on ", _
                                           "nous " + ControlChars.Tab, _
                                           "vous " + ControlChars.Tab, _
                                           "ils, elles " + ControlChars.Tab, _
                                           "j' " + ControlChars.Tab + ControlChars.Tab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim D As String
        ' Every ending is padded with spaces to exactly five characters, because the highlighting
        ' loop below selects a fixed width of five. The accented è appears in the singular and
        ' "ils" forms, and plain e appears for nous and vous.
        Dim textPresent() As String = New String() {"ète  ", "ètes ", "ète  ", "etons", "etez ", "ètent"}
        D = ""
        For ind1 As Integer = 0 To 5
            ' Vowels and é take "j'". Only the first person singular (ind1 = 0) is affected.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind1 = 0 Then
                ' Example: "acheter" gives premiereL "a", so the first line becomes "j' " plus
                ' tabs, "ach" and "ète  ". The comparison is exact, so only the lowercase letters
                ' listed trigger the elision.
                D = D + pronom(6) + ControlChars.Tab + radical.Text + textPresent(ind1) + ControlChars.CrLf
            Else
                D = D + pronom(ind1) + ControlChars.Tab + radical.Text + textPresent(ind1) + ControlChars.CrLf
            End If
        Next ind1
        ' Text is assigned before highlighting because the Select positions below are computed
        ' from Conjugaison.Text itself.
        Conjugaison.Text = D

        '*************SURLIGNAGE DES E*******************
        Dim find As String
        ' Starting at 1 makes the first InStr begin at position 2. A line feed cannot be at
        ' position 1, since every line begins with a pronoun or the radical.
        Dim indexStart As Integer = 1

        find = ControlChars.Lf
        Do
            ' InStr is 1-based and returns 0 when no further line feed exists, which ends the
            ' loop; each new search begins just past the previous match, so every line is visited
            ' once.
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            If indexStart = 0 Then Exit Do
            ' A RichTextBox stores each CrLf as a single Lf, so the five-character ending sits
            ' directly before it. For a 1-based position p, the Lf is at 0-based p-1 and the
            ' ending starts at p-6. Example: "j' " plus three tabs (6 chars), "ach" (3) and "ète
            ' " (5) put the Lf at position 15, so Select(9, 5) covers "ète  ".
            Conjugaison.Select(indexStart - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim D As String
        ' Endings here are padded to seven characters, matching the offset 8 and length 7 in the
        ' loop below; changing an ending's width means changing both numbers.
        Dim textImparfait() As String = New String() {"etais  ", "etais  ", "etait  ", "etions ", "etiez  ", "etaient"}

        D = ""
        For ind1 As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind1 = 0 Then
                D = D + pronom(6) + ControlChars.Tab + radical.Text + textImparfait(ind1) + ControlChars.CrLf
            Else
                D = D + pronom(ind1) + ControlChars.Tab + radical.Text + textImparfait(ind1) + ControlChars.CrLf
            End If
        Next ind1
        Conjugaison.Text = D

        '*************SURLIGNAGE DES E*******************
        Dim find As String
        Dim indexStart As Integer = 1

        find = ControlChars.Lf
        Do
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            If indexStart = 0 Then Exit Do
            ' Same arithmetic as the present tense with width 7: with the Lf at 1-based p, the
            ' ending starts at 0-based p-8.
            Conjugaison.Select(indexStart - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim D As String
        ' Future endings are also padded to seven characters, so the same Select(p-8, 7) applies.
        Dim textFutur() As String = New String() {"èterai ", "èteras ", "ètera  ", "èterons", "èterez ", "èteront"}
        D = ""
        For ind1 As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind1 = 0 Then
                D = D + pronom(6) + ControlChars.Tab + radical.Text + textFutur(ind1) + ControlChars.CrLf
            Else
                D = D + pronom(ind1) + ControlChars.Tab + radical.Text + textFutur(ind1) + ControlChars.CrLf
            End If
        Next ind1
        Conjugaison.Text = D

        '*************SURLIGNAGE DES E*******************
        Dim find As String
        Dim indexStart As Integer = 1

        find = ControlChars.Lf
        Do
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            If indexStart = 0 Then Exit Do
            Conjugaison.Select(indexStart - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim D As String
        ' Only three imperative forms (tu, nous, vous) are built, without pronouns. Each line is
        ' just the radical plus a five-character ending, so the present-tense offsets p-6 and 5
        ' still hold.
        Dim textIndicatif() As String = New String() {"ète  ", "etons", "etez "}
        D = ""
        For ind1 As Integer = 0 To 2
            D = D + radical.Text + textIndicatif(ind1) + ControlChars.CrLf
        Next ind1
        Conjugaison.Text = D

        '*************SURLIGNAGE DES E*******************
        Dim find As String
        Dim indexStart As Integer = 1

        find = ControlChars.Lf
        Do
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            If indexStart = 0 Then Exit Do
            Conjugaison.Select(indexStart - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim D As String
        ' Seven-character padded endings; "etèrent" already fills the width without spaces.
        Dim textPasseSimple() As String = New String() {"etai   ", "etas   ", "eta    ", "etâmes ", "etâtes ", "etèrent"}
        D = ""
        For ind1 As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ind1 = 0 Then
                D = D + pronom(6) + ControlChars.Tab + radical.Text + textPasseSimple(ind1) + ControlChars.CrLf
            Else
                D = D + pronom(ind1) + ControlChars.Tab + radical.Text + textPasseSimple(ind1) + ControlChars.CrLf
            End If
        Next ind1
        Conjugaison.Text = D

        '*************SURLIGNAGE DES E*******************
        Dim find As String
        Dim indexStart As Integer = 1

        find = ControlChars.Lf
        Do
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            If indexStart = 0 Then Exit Do
            Conjugaison.Select(indexStart - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        '********TABLEAU AVEC TOUS LES AUXILIAIRES *****************
        Dim av() As String = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}

        '********TABLEAU AVEC TOUS LES PRONOMS *****************
        Dim pronom() As String = New String() {"j' " + ControlChars.Tab + ControlChars.Tab, _
                                               "tu " + ControlChars.Tab + ControlChars.Tab, _
                                               "il, elle, on ", _
                                               "nous " + ControlChars.Tab, _
                                               "vous " + ControlChars.Tab, _
                                               "ils, elles " + ControlChars.Tab}

        Dim p As String
        Dim ind As Integer

        p = ""
        For ind = 0 To 5
            ' The local pronom array shadows the field and starts with "j' ". Compound tenses
            ' therefore always elide, and every first-person auxiliary used here begins with a
            ' vowel (ai, avais, eus, aurai). Each line is pronoun, tab, auxiliary, then
            ' participle.
            p = p + pronom(ind) + ControlChars.Tab + av(ind) + participe.Text + ControlChars.CrLf
        Next ind
        Conjugaison.Text = p

        '*************SURLIGNAGE DES AUXILIAIRES*******************
        'Déclaration
        Dim find As String
        Dim indexStart As Integer = 1
        Dim indexEnd, i As Integer

        ' Each InStr starts one character past the previous match, so the six auxiliaries are
        ' found in line order. A match must be followed by a space, so "a " cannot match the start
        ' of "avons". indexStart - 1 converts the 1-based result to the 0-based start Select
        ' expects, and the length includes the trailing space.
        For i = 0 To 5
            find = av(i)
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            indexEnd = av(i).Length
            Conjugaison.Select(indexStart - 1, indexEnd)
            Conjugaison.SelectionColor = Color.Blue
        Next i
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        '********TABLEAU AVEC TOUS LES AUXILIAIRES *****************
        Dim av() As String = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}

        '********TABLEAU AVEC TOUS LES PRONOMS *****************
        Dim pronom() As String = New String() {"j' " + ControlChars.Tab + ControlChars.Tab, _
                                               "tu " + ControlChars.Tab + ControlChars.Tab, _
                                               "il, elle, on ", _
                                               "nous " + ControlChars.Tab, _
                                               "vous " + ControlChars.Tab, _
                                               "ils, elles " + ControlChars.Tab}

        Dim p As String
        Dim ind As Integer

        p = ""
        For ind = 0 To 5
            ' Same construction as the passé composé, with the imperfect of avoir as the
            ' auxiliary.
            p = p + pronom(ind) + ControlChars.Tab + av(ind) + participe.Text + ControlChars.CrLf
        Next ind
        Conjugaison.Text = p

        '*************SURLIGNAGE DES AUXILIAIRES*******************
        'Déclaration
        Dim find As String
        Dim indexStart As Integer = 1
        Dim indexEnd, i As Integer

        For i = 0 To 5
            find = av(i)
            ' The search order matters here: "avais " occurs on two lines, and starting past the
            ' previous match makes the second search land on the tu line rather than the je line
            ' again.
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            indexEnd = av(i).Length
            Conjugaison.Select(indexStart - 1, indexEnd)
            Conjugaison.SelectionColor = Color.Blue
        Next i
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        '********TABLEAU AVEC TOUS LES AUXILIAIRES *****************
        Dim av() As String = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}

        '********TABLEAU AVEC TOUS LES PRONOMS *****************
        Dim pronom() As String = New String() {"j' " + ControlChars.Tab + ControlChars.Tab, _
                                               "tu " + ControlChars.Tab + ControlChars.Tab, _
                                               "il, elle, on ", _
                                               "nous " + ControlChars.Tab, _
                                               "vous " + ControlChars.Tab, _
                                               "ils, elles " + ControlChars.Tab}

        Dim p As String
        Dim ind As Integer

        p = ""
        For ind = 0 To 5
            ' Same construction, with the passé simple of avoir as the auxiliary.
            p = p + pronom(ind) + ControlChars.Tab + av(ind) + participe.Text + ControlChars.CrLf
        Next ind
        Conjugaison.Text = p

        '*************SURLIGNAGE DES AUXILIAIRES*******************
        'Déclaration
        Dim find As String
        Dim indexStart As Integer = 1
        Dim indexEnd, i As Integer

        For i = 0 To 5
            find = av(i)
            ' "eus " appears twice as well; the sequential start position is what separates the je
            ' and tu matches.
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            indexEnd = av(i).Length
            Conjugaison.Select(indexStart - 1, indexEnd)
            Conjugaison.SelectionColor = Color.Blue
        Next i
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        '********TABLEAU AVEC TOUS LES AUXILIAIRES *****************
        Dim av() As String = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}

        '********TABLEAU AVEC TOUS LES PRONOMS *****************
        Dim pronom() As String = New String() {"j' " + ControlChars.Tab + ControlChars.Tab, _
                                               "tu " + ControlChars.Tab + ControlChars.Tab, _
                                               "il, elle, on ", _
                                               "nous " + ControlChars.Tab, _
                                               "vous " + ControlChars.Tab, _
                                               "ils, elles " + ControlChars.Tab}

        Dim p As String
        Dim ind As Integer

        p = ""
        For ind = 0 To 5
            ' Same construction, with the future of avoir as the auxiliary.
            p = p + pronom(ind) + ControlChars.Tab + av(ind) + participe.Text + ControlChars.CrLf
        Next ind
        Conjugaison.Text = p

        '*************SURLIGNAGE DES AUXILIAIRES*******************
        'Déclaration
        Dim find As String
        Dim indexStart As Integer = 1
        Dim indexEnd, i As Integer

        For i = 0 To 5
            find = av(i)
            indexStart = InStr(indexStart + 1, Conjugaison.Text, find)
            indexEnd = av(i).Length
            Conjugaison.Select(indexStart - 1, indexEnd)
            Conjugaison.SelectionColor = Color.Blue
        Next i
        '**************FIN SURLIGNAGE******************
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Trim removes only spaces around the list item. The infinitive is also stored in
        ' ModulePremierGroupe.AconjuguerG1, which the Activated handler reads back.
        infinitif.Text = Verbes.SelectedItem.ToString().Trim(" "c)
        ModulePremierGroupe.AconjuguerG1 = infinitif.Text
        ' Drops the four-letter ending: "acheter" (7 chars) gives Substring(0, 3) = "ach". An
        ' infinitive shorter than four characters makes Substring throw for a negative length.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle rebuilds the ending with a plain e: "ach" & "eté" = "acheté".
        participe.Text = radical.Text & "eté"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub PremierGroupeETerExceptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus and reloads whatever verb AconjuguerG1 holds at that
        ' moment, replacing the current one. The radical, participle and premiereL are derived
        ' exactly as in the list handler, so an empty value would make Substring throw.
        infinitif.Text = ModulePremierGroupe.AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "eté"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens PremierGroupeETerExceptionsS through its default instance; calling Show on that
        ' instance while it is open does not create a second copy.
        PremierGroupeETerExceptionsS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first so that it does not stay open once this form is
        ' closed.
        PremierGroupeETerExceptionsS.Close()
        Me.Close()
    End Sub


End Class
