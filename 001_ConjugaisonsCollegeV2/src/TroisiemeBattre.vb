Public Class TroisiemeBattre
    ''' <summary>
    ''' First letter of the infinitive, set by both the list handler and the Activated handler. The
    ''' personal tenses use it to pick the elided "j'" row, but only when it is one of the six
    ''' lowercase letters a, e, i, o, u or é.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indices 0 to 5 are the six persons, and index 6 is the elided first person that replaces
    ''' index 0. The tabs keep the verb column aligned, which is why some entries get one tab and
    ''' others two.
    ''' </summary>
    Dim pronom() As String = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Every ending is padded to exactly five characters. This lets the colouring loop below
        ' select a fixed-width block at the end of each row.
        Dim terminaison() As String = {"ts   ", "ts   ", "t    ", "ttons", "ttez ", "ttent"}
        Dim result As String = ""
        For i = 0 To 5
            ' The elision test only affects the first row (i = 0). For example, "abattre" gives
            ' "j' abats", while "battre" gives "je bats".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                result = result & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                result = result & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = result
        ' Starting at 1 makes the first InStr search begin at position 2. Each later search begins
        ' just after the previous line feed, so every row is visited once, and the loop ends when
        ' InStr returns 0.
        i = 1
        While i
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            ' InStr returns a 1-based position, so the line feed sits at 0-based index i-1.
            ' Select(i-6, 5) therefore covers the five characters just before it, which is the
            ' padded ending, as long as the line break is stored as one line-feed character. With
            ' a line feed at position 20, indices 14 to 18 are coloured.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While


    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' These endings are padded to seven characters to match Select(i-8, 7) below. Changing the
        ' padding requires changing both numbers.
        Dim terminaison() As String = {"ttais  ", "ttais  ", "ttait  ", "ttions ", "ttiez  ", "ttaient"}
        Dim result As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                result = result & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                result = result & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = result
        i = 1
        While i
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            ' This follows the same arithmetic as the present tense but with a width of seven: the
            ' selection starts at 0-based index i-8.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        ' These endings are padded to six characters, which pairs with Select(i-7, 6).
        Dim terminaison() As String = {"ttrai ", "ttras ", "ttra  ", "ttrons", "ttrez ", "ttront"}
        Dim result As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                result = result & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                result = result & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = result
        i = 1
        While i
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        ' The imperative has three rows and no pronouns, so there is no elision check. The
        ' five-character padding matches Select(i-6, 5).
        Dim terminaison() As String = {"ts   ", "ttons", "ttez "}
        Dim result As String = ""
        For i = 0 To 2
            result = result & radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = result
        i = 1
        While i
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        ' "ttîmes " and "ttîtes " are seven characters like the others, so one fixed width
        ' (Select(i-8, 7)) fits every row.
        Dim terminaison() As String = {"ttis   ", "ttis   ", "ttit   ", "ttîmes ", "ttîtes ", "ttirent"}
        Dim result, radical2 As String
        radical2 = radical.Text.Substring(0, Len(radical.Text) - 1)
        result = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                result = result & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                result = result & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = result
        i = 1
        '------------On colorie les terminaisons-----------------
        While i
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim result As String = ""
        ' This list always uses "j'" because the auxiliary that follows starts with a vowel. It
        ' therefore needs no premiereL test and no seventh entry.
        Dim pronom1() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim m, i, j As Integer
        For i = 0 To 5
            result = result & pronom1(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = result
        m = 1
        j = 0
        While j <= 5
            ' Each auxiliary form is searched for from just after the previous match, so a
            ' repeated form such as "avais " in rows 0 and 1 lands on separate rows. The trailing
            ' space in each form keeps it from matching a longer form.
            m = InStr(m + 1, Conjugaison.Text, avoir(j), CompareMethod.Binary)
            i = avoir(j).Length
            ' m is the 1-based position from InStr, so m-1 is the 0-based start. The selection
            ' length is the auxiliary's own length, and the auxiliary is coloured blue rather than
            ' the ending red.
            Conjugaison.Select(m - 1, i)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        End While
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' These are the imperfect forms of avoir, highlighted in blue the same way as in the passé
        ' composé.
        Dim avoir() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim result As String = ""
        Dim pronom1() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim m, i, j As Integer
        For i = 0 To 5
            result = result & pronom1(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = result
        m = 1
        j = 0
        While j <= 5
            m = InStr(m + 1, Conjugaison.Text, avoir(j), CompareMethod.Binary)
            i = avoir(j).Length
            Conjugaison.Select(m - 1, i)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        End While
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' These are the passé simple forms of avoir. Here too, the trailing spaces keep "eus "
        ' from matching inside another form.
        Dim avoir() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim result As String = ""
        Dim pronom1() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim m, i, j As Integer
        For i = 0 To 5
            result = result & pronom1(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = result
        m = 1
        j = 0
        While j <= 5
            m = InStr(m + 1, Conjugaison.Text, avoir(j), CompareMethod.Binary)
            i = avoir(j).Length
            Conjugaison.Select(m - 1, i)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        End While
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' These are the future forms of avoir. The order must follow the row order, because each
        ' search starts after the previous match.
        Dim avoir() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim result As String = ""
        Dim pronom1() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim m, i, j As Integer
        For i = 0 To 5
            result = result & pronom1(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = result
        m = 1
        j = 0
        While j <= 5
            m = InStr(m + 1, Conjugaison.Text, avoir(j), CompareMethod.Binary)
            i = avoir(j).Length
            Conjugaison.Select(m - 1, i)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        End While
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen infinitive is also stored in Aconjuguer, which the Activated handler reads
        ' back to restore the form's fields.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping the last four characters assumes an infinitive ending in "ttre", as in "battre"
        ' giving "ba". An entry shorter than four characters makes Substring throw
        ' ArgumentOutOfRangeException.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The past participle is the stem plus "ttu", for example "ba" giving "battu". It feeds
        ' every compound tense.
        participe.Text = radical.Text + "ttu"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemeBattre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' This handler runs on each activation and rebuilds the infinitive, stem, participle and
        ' premiereL from Aconjuguer. Aconjuguer must therefore already hold an infinitive of at
        ' least four characters.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "ttu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' This opens the separate subjunctive form, using its default instance.
        TroisiemeBattreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed together with this one so that it is not left open on its
        ' own.
        TroisiemeBattreS.Close()
        Me.Close()
    End Sub
End Class
