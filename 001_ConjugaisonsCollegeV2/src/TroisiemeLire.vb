''' <summary>
''' Conjugates French verbs ending in "ire" on the model of lire, writing one line per person for
''' the chosen tense into the Conjugaison box and colouring the part that changes. The verb state
''' (radical, participle and first letter) is set when the form is activated, from the shared
''' Aconjuguer value, or when a verb is picked in Verbes, which also writes Aconjuguer back. The
''' tense buttons only read that state, so it must be set before they are clicked. Simple tenses
''' join the radical and a padded ending and colour the ending red. Compound tenses join an avoir
''' auxiliary and the participle and colour the auxiliary blue.
''' </summary>
Public Class TroisiemeLire
    Dim premiereL As String
    ''' <summary>
    ''' Pronouns are padded with tabs, fewer for longer pronouns, so the verb forms line up in one
    ''' column. Index 6 is the elided "j'", used only for the first person when the verb starts with
    ''' a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim radis As String
        ' Every ending is padded with spaces to five characters, the fixed width that the
        ' colouring loop below selects.
        Dim ter() As String = {"is   ", "is   ", "it   ", "isons", "isez ", "isent"}
        Dim i, a As Integer

        radis = ""
        '===REMPLISSAGE
        For i = 0 To 5
            ' Elision applies only to the first person, and only lowercase a, e, i, o, u and é are
            ' tested. For example, élire gives premiereL "é", so the line becomes "j'" plus "él"
            ' plus "is".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                radis = radis & pronom(6) & Chr(9) & radical.Text & ter(i) & vbCrLf
            Else : radis = radis & pronom(i) & Chr(9) & radical.Text & ter(i) & vbCrLf
            End If
        Next i

        ' Each line ends with CrLf, and the colouring below finds lines by their line feed.
        Conjugaison.Text = radis
        '===MISE EN FORME
        a = 1 ' premier caractère
        Do While a <> 0 'ps de caractère
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If a = 0 Then Exit Do
            ' InStr is 1-based, so the line feed sits at 0-based index a-1, and Select(a-6, 5)
            ' covers the five characters just before it, which are the padded ending. With radical
            ' "l", the nous line ends in "lisons" and "isons" turns red.
            Conjugaison.Select(a - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim radis As String
        ' The longest ending, "isaient", has seven characters, so all endings are padded to seven
        ' and the loop below selects that width.
        Dim ai() As String = {"isais  ", "isais  ", "isait  ", "isions ", "isiez  ", "isaient"}
        Dim i, a As Integer

        radis = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                radis = radis & pronom(6) & Chr(9) & radical.Text & ai(i) & vbCrLf
            Else : radis = radis & pronom(i) & Chr(9) & radical.Text & ai(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = radis
        '===MISE EN FORME
        a = 1 ' premier caractère
        Do While a <> 0 'ps de caractère
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If a = 0 Then Exit Do
            ' Same counting back from the line feed as in present_Click, but seven characters wide
            ' to match the imparfait padding.
            Conjugaison.Select(a - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim radis As String
        ' With radical "l", these give lirai … liront; the shortest, "ira", is padded to five.
        Dim ur() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim i, a As Integer

        radis = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                radis = radis & pronom(6) & Chr(9) & radical.Text & ur(i) & vbCrLf
            Else : radis = radis & pronom(i) & Chr(9) & radical.Text & ur(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = radis
        '===MISE EN FORME
        a = 1 ' premier caractère
        Do While a <> 0 'ps de caractère
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If a = 0 Then Exit Do
            Conjugaison.Select(a - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim radis As String
        Dim ter() As String = {"is   ", "isons", "isez "}
        Dim i, a As Integer

        radis = ""
        For i = 0 To 2
            ' The imperative has only three forms (tu, nous, vous) and no pronouns, so no elision
            ' test is needed here.
            radis = radis & radical.Text & ter(i) & vbCrLf
        Next i
        Conjugaison.Text = radis
        '===MISE EN FORME
        a = 1 ' premier caractère
        Do While a <> 0 'ps de caractère
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If a = 0 Then Exit Do
            Conjugaison.Select(a - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' The passé simple is also built on radical.Text, so "l" gives lus, lûmes, lurent.
        Dim passesimple() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim radis, rad As String
        Dim i, a As Integer

        rad = radical.Text.Substring(0, Len(radical.Text) - 1) ' Le radical sans le "l"

        radis = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                radis = radis & pronom(6) & Chr(9) & radical.Text & passesimple(i) & vbCrLf
            Else : radis = radis & pronom(i) & Chr(9) & radical.Text & passesimple(i) & vbCrLf
            End If
        Next i

        Conjugaison.Text = radis

        '===MISE EN FORME

        a = 1 ' premier caractère
        Do While a <> 0 'ps de caractère
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If a = 0 Then Exit Do
            Conjugaison.Select(a - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim passcomp() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the class-level pronom and starts with "j'", because every avoir
        ' auxiliary used here begins with a vowel.
        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim radis As String
        Dim i, a, j, b As Integer

        radis = ""
        For i = 0 To 5
            radis = radis & pronom(i) & Chr(9) & passcomp(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = radis

        '===MISE EN FORME

        a = 1 ' premier caractère
        For j = 0 To 5
            ' Each search starts just after the previous match, so the six auxiliaries are found
            ' in line order. The trailing space in each entry limits the match to the whole word.
            a = InStr(a + 1, Conjugaison.Text, passcomp(j))
            b = passcomp(j).Length
            ' InStr returns a 1-based position, while Select takes a 0-based start, hence a - 1.
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' The same pattern as PasseCompose_Click, with the imperfect of avoir as auxiliary; it
        ' yields the plus-que-parfait, such as "j'avais lu".
        Dim plusparf() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim i, a, j, b As Integer
        Dim radis As String

        radis = ""
        For i = 0 To 5
            radis = radis & pronom(i) & Chr(9) & plusparf(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = radis

        '===MISE EN FORME
        a = 1 ' premier caractère
        For j = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, plusparf(j))
            b = plusparf(j).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé simple of avoir as auxiliary, giving the passé antérieur, such as "j'eus lu".
        Dim passant() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim i, a, j, b As Integer
        Dim radis As String

        radis = ""
        For i = 0 To 5
            radis = radis & pronom(i) & Chr(9) & passant(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = radis

        '===MISE EN FORME
        a = 1 ' premier caractère
        For j = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, passant(j))
            b = passant(j).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future of avoir as auxiliary, giving the futur antérieur, such as "j'aurai lu".
        Dim furant() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim i, a, j, b As Integer
        Dim radis As String

        radis = ""
        For i = 0 To 5
            radis = radis & pronom(i) & Chr(9) & furant(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = radis

        '===MISE EN FORME
        a = 1 ' premier caractère
        For j = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, furant(j))
            b = furant(j).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Writing Aconjuguer keeps the shared value in step, so the next Activated event reloads
        ' this same verb rather than the earlier one.
        Aconjuguer = infinitif.Text
        ' The infinitive needs at least three characters. For example, "élire" gives radical "él"
        ' and participle "élu".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3) ' Le radical c'est l'infinitif sans "ire"
        participe.Text = radical.Text & "u"
        ' The first letter is kept for the elision test in the simple tenses.
        premiereL = infinitif.Text.Substring(0, 1)


    End Sub

    Private Sub TroisiemeLire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'Utilise le verbe choisi dans la fenêtre principale
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3) ' Le radical c'est l'infinitif sans "ire"
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive companion form through its My.Forms default instance.
        My.Forms.TroisiemeLireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion form is closed first so it does not stay open after this form is gone.
        My.Forms.TroisiemeLireS.Close()
        Me.Close()

    End Sub
End Class
