''' <summary>
''' Windows form that shows conjugation tables for a verb in a rich text box. Picking a verb in the
''' list, or activating the form, derives an infinitive, a stem, a past participle and an è-variant
''' stem into shared fields and text boxes. Each tense button then builds its table from those
''' values and colours part of every row. Simple tenses append fixed-width endings (which insert an
''' e before a and o) after the stem and colour the ending red; compound tenses put an auxiliary
''' before the participle and colour the auxiliary blue. The tense buttons depend on a verb having
''' been derived first, and two further buttons open and close PremierGroupeGerS.
''' </summary>
Public Class PremierGroupeGer
    ''' <summary>
    ''' radi1 is the stem with its last é turned into è when that é sits near the end, otherwise the
    ''' plain stem. premiereL is the infinitive's first letter and drives elision. derniereL is the
    ''' last character of the list entry, where "*" selects the être auxiliary in compound tenses.
    ''' </summary>
    Dim radi1, premiereL, derniereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow person order and index 6 is the elided first person used before a
    ''' vowel. Trailing spaces and tabs pad each pronoun so the columns line up once another vbTab
    ''' is appended.
    ''' </summary>
    Dim pronom As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab} ' pronoms
    ''' <summary>
    ''' Present table: the three singular persons and ils use radi1, while nous and vous use the
    ''' plain stem, so for a stem with a late é only those four forms get the è.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim debut, fin As Integer
        ' Every ending is padded to four characters so the colouring loop can select a fixed
        ' width; "eons" keeps an e between the stem and the o.
        Dim terminaison As String() = {"e   ", "es  ", "e   ", "eons", "ez  ", "ent "}
        Dim resultat As String = ""
        i = 0
        Do Until i > 2
            ' Only the first row can elide to j'. The vowel test covers lowercase a, e, i, o, u
            ' and é, nothing else.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                resultat = resultat & pronom(6) & vbTab & radi1 & terminaison(i) & vbCrLf
            Else
                resultat = resultat & pronom(i) & vbTab & radi1 & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop
        ' Rows 3 and 4 (nous, vous) take the unaltered stem from radical.Text, and row 5 (ils)
        ' goes back to radi1.
        For i = 3 To 5
            If i = 5 Then
                resultat = resultat & pronom(i) & vbTab & radi1 & terminaison(i) & vbCrLf
            Else
                resultat = resultat & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = resultat
        i = 1
        ' A RichTextBox stores line breaks as a single vbLf, so each vbLf found at 1-based
        ' position i directly follows the padded ending. A four-character ending therefore fills
        ' 0-based indexes i-5 to i-2, hence Select(i-5, 4). Searching from i+1 moves past the
        ' previous break, and InStr returns 0 after the last one, which ends the loop.
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, vbBinaryCompare)
            If i = 0 Then Exit While
            debut = i - 5
            fin = 4
            Conjugaison.Select(debut, fin)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim debut, fin As Integer
        ' Six-character padded endings, with "eaient" the longest, so the colouring below selects
        ' 6 characters starting at i-7. All rows use the plain stem here, not radi1.
        Dim terminaison As String() = {"eais  ", "eais  ", "eait  ", "ions  ", "iez   ", "eaient"}
        Dim resultat As String = ""
        i = 0
        Do Until i > 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                resultat = resultat & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop
        Conjugaison.Text = resultat
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, vbBinaryCompare)
            If i = 0 Then Exit While
            debut = i - 7
            fin = 6
            Conjugaison.Select(debut, fin)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim debut, fin As Integer
        ' Five-character padded endings; "erons" and "eront" need no padding. Every row uses the
        ' plain stem.
        Dim terminaison As String() = {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        Dim resultat As String = ""
        i = 0
        Do Until i > 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                resultat = resultat & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop
        Conjugaison.Text = resultat
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, vbBinaryCompare)
            If i = 0 Then Exit While
            ' Same vbLf arithmetic as in the present, shifted for five-character endings.
            debut = i - 6
            fin = 5
            Conjugaison.Select(debut, fin)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Three rows with no pronouns: the tu form uses radi1, while the nous and vous forms use the
    ''' plain stem. Elision plays no part because no pronoun is written.
    ''' </summary>
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim debut, fin As Integer
        Dim terminaison As String() = {"e   ", "eons", "ez  "}
        Dim resultat As String = ""
        i = 0
        Do Until i > 2
            If i = 0 Then
                resultat = resultat & radi1 & terminaison(i) & vbCrLf
            Else
                resultat = resultat & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop
        Conjugaison.Text = resultat
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, vbBinaryCompare)
            If i = 0 Then Exit While
            debut = i - 5
            fin = 4
            Conjugaison.Select(debut, fin)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim debut, fin As Integer
        ' Five-character endings; the ils ending "èrent" carries no inserted e.
        Dim terminaison As String() = {"eai  ", "eas  ", "ea   ", "eâmes", "eâtes", "èrent"}
        Dim resultat As String = ""
        i = 0
        Do Until i > 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                resultat = resultat & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                resultat = resultat & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop
        Conjugaison.Text = resultat
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, vbBinaryCompare)
            If i = 0 Then Exit While
            ' Same vbLf arithmetic as the future, for five-character endings.
            debut = i - 6
            fin = 5
            Conjugaison.Select(debut, fin)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Builds a compound tense from participe.Text and an auxiliary, then colours each auxiliary
    ''' blue. The following three handlers repeat this structure with other auxiliary tables.
    ''' </summary>
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim Avoir, Etre, Pronom2, Pronom3 As String()
        Dim i, j, debutAvoir, finAvoir, longAvoir As Integer
        Dim resultat As String

        ' The array named Avoir holds forms of être (eight rows, with il/on split from elle and
        ' ils split from elles). The array named Etre holds forms of avoir (six rows). Pronom2
        ' pairs with the être list, and Pronom3 with the avoir list, whose first row is elided
        ' before "ai".
        Avoir = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        Pronom2 = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Etre = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Pronom3 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        resultat = ""
        ' début Conjugaison
        If derniereL <> "*" Then
            For i = 0 To 5
                resultat = resultat & Pronom3(i) & vbTab & Etre(i) & participe.Text & vbCrLf
            Next
        Else
            ' Être rows agree with the subject: elle adds e, nous, vous and ils add s, and elles
            ' adds es, while je, tu and il, on keep the bare participle. For example, a participle
            ' ending in é ends in ées on the elles row.
            For i = 0 To 2
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & vbCrLf
            Next
            resultat = resultat & Pronom2(3) & vbTab & Avoir(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & "s" & vbCrLf
            Next
            resultat = resultat & Pronom2(7) & vbTab & Avoir(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = resultat
        ' i keeps the previous match position, so each InStr starts just past the last auxiliary
        ' found. Repeated forms such as the two "est " rows therefore match successive occurrences
        ' rather than the first one twice.
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, Etre(j), vbBinaryCompare)
                longAvoir = Etre(j).Length
                ' Subtracting 1 converts InStr's 1-based result into the 0-based index Select
                ' expects. The auxiliary's length, trailing space included, gives the selection
                ' width.
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, Avoir(j), vbBinaryCompare)
                longAvoir = Avoir(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
        'fin conjugaison
    End Sub

    ''' <summary>
    ''' Same construction as the passé composé with imperfect auxiliaries. The être list starts with
    ''' "étais", so Pronom2's first entry is elided here too.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Avoir, Etre, Pronom2, Pronom3 As String()
        Dim i, j, debutAvoir, finAvoir, longAvoir As Integer
        Dim resultat As String

        Avoir = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        Pronom2 = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, on " + vbTab, "elle " + vbTab + vbTab, "nous " + vbTab, "vous " + vbTab, "ils " + vbTab + vbTab, "elles " + vbTab}
        Etre = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Pronom3 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        resultat = ""
        ' début Conjugaison
        If derniereL <> "*" Then
            For i = 0 To 5
                resultat = resultat & Pronom3(i) & vbTab & Etre(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & vbCrLf
            Next
            resultat = resultat & Pronom2(3) & vbTab & Avoir(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & "s" & vbCrLf
            Next
            resultat = resultat & Pronom2(7) & vbTab & Avoir(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = resultat
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                ' Same successive search as in the passé composé, over the six avoir forms.
                i = InStr(i + 1, Conjugaison.Text, Etre(j), vbBinaryCompare)
                longAvoir = Etre(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, Avoir(j), vbBinaryCompare)
                longAvoir = Avoir(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
        'fin conjugaison
    End Sub

    ''' <summary>
    ''' Same construction with passé simple auxiliaries. "fus" and "fut" carry two trailing spaces,
    ''' which both the search strings and the blue selection include.
    ''' </summary>
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim Avoir, Etre, Pronom2, Pronom3 As String()
        Dim i, j, debutAvoir, finAvoir, longAvoir As Integer
        Dim resultat As String

        Avoir = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Pronom2 = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, on " + vbTab, "elle " + vbTab + vbTab, "nous " + vbTab, "vous " + vbTab, "ils " + vbTab + vbTab, "elles " + vbTab}
        Etre = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Pronom3 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        resultat = ""
        ' début Conjugaison
        If derniereL <> "*" Then
            For i = 0 To 5
                resultat = resultat & Pronom3(i) & vbTab & Etre(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & vbCrLf
            Next
            resultat = resultat & Pronom2(3) & vbTab & Avoir(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & "s" & vbCrLf
            Next
            resultat = resultat & Pronom2(7) & vbTab & Avoir(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = resultat
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, Etre(j), vbBinaryCompare)
                longAvoir = Etre(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For j = 0 To 7
                ' Same successive search over the eight être forms; the two "fut  " and two
                ' "furent " rows each match in turn.
                i = InStr(i + 1, Conjugaison.Text, Avoir(j), vbBinaryCompare)
                longAvoir = Avoir(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
        'fin conjugaison
    End Sub

    ''' <summary>
    ''' Same construction with future auxiliaries. The être list starts with "serai", so Pronom2
    ''' keeps an unelided je.
    ''' </summary>
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim Avoir, Etre, Pronom2, Pronom3 As String()
        Dim i, j, debutAvoir, finAvoir, longAvoir As Integer
        Dim resultat As String

        Avoir = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Pronom2 = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, on " + vbTab, "elle " + vbTab + vbTab, "nous " + vbTab, "vous " + vbTab, "ils " + vbTab + vbTab, "elles " + vbTab}
        Etre = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Pronom3 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        resultat = ""
        ' début Conjugaison
        If derniereL <> "*" Then
            For i = 0 To 5
                resultat = resultat & Pronom3(i) & vbTab & Etre(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & vbCrLf
            Next
            resultat = resultat & Pronom2(3) & vbTab & Avoir(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                resultat = resultat & Pronom2(i) & vbTab & Avoir(i) & participe.Text & "s" & vbCrLf
            Next
            resultat = resultat & Pronom2(7) & vbTab & Avoir(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = resultat
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, Etre(j), vbBinaryCompare)
                longAvoir = Etre(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For j = 0 To 7
                ' Same successive search over the eight être forms; the repeated "sera " and
                ' "seront " entries are found in order.
                i = InStr(i + 1, Conjugaison.Text, Avoir(j), vbBinaryCompare)
                longAvoir = Avoir(j).Length
                debutAvoir = i - 1
                finAvoir = longAvoir
                Conjugaison.Select(debutAvoir, finAvoir)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
        'fin conjugaison
    End Sub

    ''' <summary>
    ''' Derives every value the tense buttons read from the chosen list entry. It fills the
    ''' infinitif, radical and participe text boxes and the fields radi1, premiereL and derniereL.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim verbeChoisi, verbe As String
        Dim position As Integer
        verbeChoisi = Verbes.SelectedItem.ToString
        ' Only spaces are trimmed. The result is also written to AconjuguerG1, so the Activated
        ' handler later rebuilds exactly the same state.
        verbe = verbeChoisi.Trim(" "c)
        AconjuguerG1 = verbe
        ' A final "*" flags the être auxiliary and is removed before the infinitive is stored.
        derniereL = verbe.Substring(Len(verbe) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = verbe.Substring(0, Len(verbe) - 1)
        Else
            infinitif.Text = verbe
        End If
        ' The stem is the infinitive minus its last two characters, and the participle is the stem
        ' plus é; this needs an infinitive of at least two characters.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        position = radical.Text.LastIndexOf("é")
        ' When the stem's last é is followed by one or two characters, radi1 replaces it with è.
        ' For example, stem "protég" (length 6, é at index 4 = 6 - 2) gives "protèg". A stem whose
        ' last é lies earlier keeps the plain stem.
        If position = radical.Text.Length - 2 Or position = radical.Text.Length - 3 Then
            radi1 = radical.Text.Substring(0, position) & "è" & radical.Text.Substring(position + 1)
        Else
            radi1 = radical.Text
        End If
    End Sub


    ''' <summary>
    ''' Repeats the list handler's derivation from AconjuguerG1 each time the form is activated, so
    ''' the fields and text boxes match that value even when the list selection has not changed.
    ''' AconjuguerG1 must hold at least one character for the first Substring call.
    ''' </summary>
    Private Sub PremierGroupeGer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim verbe As String
        Dim position As Integer
        verbe = AconjuguerG1
        derniereL = verbe.Substring(Len(verbe) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = verbe.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = verbe
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        position = radical.Text.LastIndexOf("é")
        ' Same è test as in the list handler, with the same thresholds of one or two characters
        ' after the é.
        If position = radical.Text.Length - 2 Or position = radical.Text.Length - 3 Then
            radi1 = radical.Text.Substring(0, position) & "è" & radical.Text.Substring(position + 1)
        Else
            radi1 = radical.Text
        End If
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of PremierGroupeGerS while this form stays open.
        PremierGroupeGerS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes PremierGroupeGerS first, then this form.
        PremierGroupeGerS.Close()
        Me.Close()
    End Sub
End Class
