''' <summary>
''' Builds and displays the conjugation, at each tense, of the French verb picked in the Verbes
''' list; all the infinitives end in "aître". Selecting a verb, or activating the form, reads that
''' infinitive and stores its first letter, its last character, a radical and a past participle.
''' Each tense button then reads that shared state to build one line per person into Conjugaison and
''' colours part of every line. Simple tenses add a padded ending to the radical and colour the
''' ending red. Compound tenses join an auxiliary to the participle and colour the auxiliary blue,
''' using être when the list entry ends in "*" and avoir otherwise.
''' </summary>
Public Class TroisiemeConnaitre

    ''' <summary>
    ''' First letter of the infinitive; a vowel or "é" makes the first person singular use the
    ''' elided pronoun "j'".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the list entry; "*" selects the être rows with agreement in the compound
    ''' tenses, any other character selects the avoir rows.
    ''' </summary>
    Dim derniereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons in order and index 6 is the elided "j'" form; the tabs
    ''' keep the radicals lined up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    ''' <summary>
    ''' Present tense: e.g. radical "conn" gives lines such as "je … connais" and "nous …
    ''' connaissons".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim Conjug As String
        ' Every ending is padded with spaces to seven characters, because the colouring loop below
        ' selects exactly seven characters on each line.
        Dim T() As String = {"ais    ", "ais    ", "aît    ", "aissons", "aissez ", "aissent"}
        Conjug = ""
        For i = 0 To 5
            ' Only the first person singular can elide, so the vowel test is combined with i = 0;
            ' e.g. "apparaître" starts with "a" and gives "j' … apparais".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjug = Conjug + pronom(6) & vbTab & radical.Text & T(i) & vbCrLf
            Else
                Conjug = Conjug + pronom(i) & vbTab & radical.Text & T(i) & vbCrLf
            End If
        Next
        ' The whole text is replaced first; the red colouring is applied afterwards to the text as
        ' now stored in the control.
        Conjugaison.Text = Conjug
        ' Starting at 1 makes the first search begin at position 2, and each later search begins
        ' just after the previous line feed.
        i = 1
        While i <> 0
            ' InStr returns the 1-based position of the next line feed, or 0 once none is left,
            ' which stops the loop.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' With the line feed at 1-based i, Select(i - 8, 7) takes the seven characters just
            ' before it, which is the padded ending only when the end of the line holds ending and
            ' line feed alone.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Imperfect tense, built and coloured like the present but with wider endings.
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim Conjug As String
        ' Endings here are padded to nine characters ("aissaient" is the longest), matching the
        ' nine-character selection below.
        Dim T() As String = {"aissais  ", "aissais  ", "aissait  ", "aissions ", "aissiez  ", "aissaient"}
        Conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjug = Conjug + pronom(6) & vbTab & radical.Text & T(i) & vbCrLf
            Else
                Conjug = Conjug + pronom(i) & vbTab & radical.Text & T(i) & vbCrLf
            End If
        Next
        ' --- Affichage ----------------------------------------
        Conjugaison.Text = Conjug
        ' --- Coloration en rouge des terminaisons -------------
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' The nine characters just before each line feed, for the nine-character endings
            ' above.
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Simple future, with seven-character endings and the same seven-character red selection as
    ''' the present.
    ''' </summary>
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim Conjug As String
        ' The stem "aîtr" keeps the circumflex in every person, e.g. "conn" + "aîtrons".
        Dim T() As String = {"aîtrai ", "aîtras ", "aîtra  ", "aîtrons", "aîtrez ", "aîtront"}
        Conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjug = Conjug + pronom(6) & vbTab & radical.Text & T(i) & vbCrLf
            Else
                Conjug = Conjug + pronom(i) & vbTab & radical.Text & T(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = Conjug
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Imperative: only three lines, with no pronoun and no elision test.
    ''' </summary>
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim Conjug As String
        ' The three imperative persons (tu, nous, vous), each padded to seven characters for the
        ' colouring loop.
        Dim T() As String = {"ais    ", "aissons", "aissez "}
        Conjug = ""
        For i = 0 To 2
            ' Each line is just radical plus ending, e.g. "connais", "connaissons", "connaissez".
            Conjug = Conjug + radical.Text & T(i) & vbCrLf
        Next
        ' --- Affichage ----------------------------------------
        Conjugaison.Text = Conjug
        ' --- Coloration en rouge des terminaisons -------------
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Simple past: endings join the radical directly, e.g. "conn" + "urent".
    ''' </summary>
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim Conjug As String
        ' Endings are padded to five characters ("urent" is the longest), matching Select(i - 6,
        ' 5) below.
        Dim T() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim rd As String
        rd = radical.Text.Substring(0, Len(radical.Text) - 1)
        Conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjug = Conjug + pronom(6) & vbTab & radical.Text & T(i) & vbCrLf
            Else
                Conjug = Conjug + pronom(i) & vbTab & radical.Text & T(i) & vbCrLf
            End If
        Next
        ' --- Affichage ----------------------------------------
        Conjugaison.Text = Conjug
        ' --- Coloration en rouge des terminaisons -------------
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' Colours the five characters just before each line feed.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' Passé composé: auxiliary in the present plus the participle held in participe.
    ''' </summary>
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim Conjug As String
        ' Être forms with eight entries, because il/on and elle, and ils and elles, get separate
        ' rows for agreement.
        Dim AuC1() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        ' Pronoun column for the eight être rows, in the same order as AuC1.
        Dim AuC2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' Avoir forms for the six persons; the trailing space both separates the auxiliary from
        ' the participle and is part of the text searched for when colouring.
        Dim AuC3() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim AuC4() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim I1 As Integer, I, Long1 As Integer
        Conjug = ""
        ' Any last character other than "*" gives six avoir rows; "*" gives eight être rows.
        If derniereL <> "*" Then
            For I1 = 0 To 5
                Conjug = Conjug + AuC4(I1) & vbTab & AuC3(I1) & participe.Text & vbCrLf
            Next
        Else
            For I1 = 0 To 2
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & vbCrLf
            Next
            ' The elle row adds feminine agreement, e.g. "connu" becomes "connue".
            Conjug = Conjug + AuC2(3) & vbTab & AuC1(3) & participe.Text & "e" & vbCrLf
            For I1 = 4 To 6
                ' Rows 4 to 6 (nous, vous, ils) take the plural "s"; row 7 (elles) below takes
                ' "es".
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & "s" & vbCrLf
            Next
            Conjug = Conjug + AuC2(7) & vbTab & AuC1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conjug
        ' --- Coloration en bleu des conjugaisons --------------
        I = 1
        If derniereL <> "*" Then
            For I1 = 0 To 5
                ' Each search starts one past the previous match, so repeated forms are found in
                ' order, one per row; the case-sensitive comparison matches only the exact
                ' auxiliary text.
                I = InStr(I + 1, Conjugaison.Text, AuC3(I1), CompareMethod.Binary)
                Long1 = AuC3(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For I1 = 0 To 7
                ' "est " and "sont " each occur twice; starting after the previous match makes the
                ' second search land in the elle or elles row rather than the il or ils row.
                I = InStr(I + 1, Conjugaison.Text, AuC1(I1), CompareMethod.Binary)
                Long1 = AuC1(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Plus-que-parfait: same construction as the passé composé, with the auxiliary in the
    ''' imperfect.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Conjug As String
        ' Être in the imperfect, repeated for the split il/on and elle, and ils and elles, rows.
        Dim AuC1() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        Dim AuC2() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim AuC3() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim AuC4() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim I1 As Integer, I, Long1 As Integer
        Conjug = ""
        If derniereL <> "*" Then
            For I1 = 0 To 5
                Conjug = Conjug + AuC4(I1) & vbTab & AuC3(I1) & participe.Text & vbCrLf
            Next
        Else
            For I1 = 0 To 2
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & vbCrLf
            Next
            Conjug = Conjug + AuC2(3) & vbTab & AuC1(3) & participe.Text & "e" & vbCrLf
            For I1 = 4 To 6
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & "s" & vbCrLf
            Next
            Conjug = Conjug + AuC2(7) & vbTab & AuC1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conjug
        ' --- Coloration en bleu des conjugaisons --------------
        I = 1
        If derniereL <> "*" Then
            For I1 = 0 To 5
                I = InStr(I + 1, Conjugaison.Text, AuC3(I1), CompareMethod.Binary)
                Long1 = AuC3(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For I1 = 0 To 7
                I = InStr(I + 1, Conjugaison.Text, AuC1(I1), CompareMethod.Binary)
                Long1 = AuC1(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passé antérieur: same construction, with the auxiliary in the simple past.
    ''' </summary>
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim Conjug As String
        Dim AuC1() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim AuC2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim AuC3() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim AuC4() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim I1 As Integer, I, Long1 As Integer
        Conjug = ""
        If derniereL <> "*" Then
            For I1 = 0 To 5
                Conjug = Conjug + AuC4(I1) & vbTab & AuC3(I1) & participe.Text & vbCrLf
            Next
        Else
            For I1 = 0 To 2
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & vbCrLf
            Next
            Conjug = Conjug + AuC2(3) & vbTab & AuC1(3) & participe.Text & "e" & vbCrLf
            For I1 = 4 To 6
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & "s" & vbCrLf
            Next
            Conjug = Conjug + AuC2(7) & vbTab & AuC1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conjug
        ' --- Coloration en bleu des conjugaisons --------------
        I = 1
        If derniereL <> "*" Then
            For I1 = 0 To 5
                I = InStr(I + 1, Conjugaison.Text, AuC3(I1), CompareMethod.Binary)
                Long1 = AuC3(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For I1 = 0 To 7
                I = InStr(I + 1, Conjugaison.Text, AuC1(I1), CompareMethod.Binary)
                Long1 = AuC1(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Futur antérieur: same construction, with the auxiliary in the simple future.
    ''' </summary>
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim Conjug As String
        Dim AuC1() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim AuC2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim AuC3() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim AuC4() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim I1 As Integer, I, Long1 As Integer
        Conjug = ""
        If derniereL <> "*" Then
            For I1 = 0 To 5
                Conjug = Conjug + AuC4(I1) & vbTab & AuC3(I1) & participe.Text & vbCrLf
            Next
        Else
            For I1 = 0 To 2
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & vbCrLf
            Next
            Conjug = Conjug + AuC2(3) & vbTab & AuC1(3) & participe.Text & "e" & vbCrLf
            For I1 = 4 To 6
                Conjug = Conjug + AuC2(I1) & vbTab & AuC1(I1) & participe.Text & "s" & vbCrLf
            Next
            Conjug = Conjug + AuC2(7) & vbTab & AuC1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conjug
        ' --- Coloration en bleu des conjugaisons --------------
        I = 1
        If derniereL <> "*" Then
            For I1 = 0 To 5
                I = InStr(I + 1, Conjugaison.Text, AuC3(I1), CompareMethod.Binary)
                Long1 = AuC3(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For I1 = 0 To 7
                I = InStr(I + 1, Conjugaison.Text, AuC1(I1), CompareMethod.Binary)
                Long1 = AuC1(I1).Length
                Conjugaison.Select(I - 1, Long1)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Derives all the shared state from the chosen list entry; the tense buttons only read it.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim Verbe As String = Verbes.SelectedItem.ToString
        ' Stores the entry, "*" included, so the Activated handler can rebuild the same state
        ' later.
        Aconjuguer = Verbe
        Dim RD As String
        ' The last character is taken before the "*" is removed, so derniereL is "*" for être
        ' verbs.
        derniereL = Verbe.Substring(Len(Verbe) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Verbe.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Verbe
        End If
        ' Dropping the last five characters strips "aître": "connaître" (9 characters) gives
        ' radical "conn". An infinitive shorter than five characters makes Substring throw.
        RD = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        radical.Text = RD
        ' The participle is radical + "u", e.g. "conn" → "connu", "appar" → "apparu".
        participe.Text = RD + "u"
        ' Taken from the infinitive without the "*", so the elision test sees the real first
        ' letter.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Repeats the derivation from Aconjuguer each time the form is activated, so the fields are
    ''' set before any tense button is used.
    ''' </summary>
    Private Sub TroisiemeConnaitre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim RD As String
        Dim Infin As String = Aconjuguer
        derniereL = Infin.Substring(Len(Infin) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Infin.Substring(0, Aconjuguer.Length - 1)
        Else
            infinitif.Text = Infin
        End If
        RD = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        radical.Text = RD
        participe.Text = RD + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Shows the TroisiemeConnaitreS form.
    ''' </summary>
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeConnaitreS.Show()
    End Sub

    ''' <summary>
    ''' Closes the TroisiemeConnaitreS form first, then this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeConnaitreS.Close()
        Me.Close()
    End Sub
End Class
