''' <summary>
''' Builds the French conjugation tables for a first-group verb and shows them in the Conjugaison
''' box, one person per line, with the ending or auxiliary colored. Each activation reads the verb
''' from AconjuguerG1 and derives the fields and the radical and participe boxes. Every tense button
''' then rebuilds the text from those values, so activation must run before any button. A trailing
''' "*" on the verb switches the compound tenses from avoir to être, with agreed participles. Simple
''' tenses color the padded ending before each line feed; compound tenses color each auxiliary found
''' by a forward search.
''' </summary>
Public Class PremierGroupeNS
    ''' <summary>
    ''' Set during activation when the radical's last plain "e" is its second-to-last letter; in
    ''' that case radi2 replaces radi1.
    ''' </summary>
    Dim peser As Boolean
    ''' <summary>
    ''' radi1 is the stressed stem, used for je, tu, il and ils. nous and vous keep
    ''' radical.Text, or radi2 in the conditional.
    ''' </summary>
    Dim radi1 As String
    ''' <summary>
    ''' Radical with that mute e turned into "è" ("lev" becomes "lèv"); otherwise it is the radical
    ''' unchanged.
    ''' </summary>
    Dim radi2 As String
    ''' <summary>
    ''' First letter of the infinitive; a vowel or "é" selects the elided "j'" form for the first
    ''' person.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of AconjuguerG1; "*" means the compound tenses use être, and any other
    ''' character means avoir.
    ''' </summary>
    Dim derniereL As String

    ''' <summary>
    ''' Writes the present subjunctive: je, tu, il and ils take radi1 while nous and vous take
    ''' radical.Text, so "céder" gives "que je cède" but "que nous cédions".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim ecrit As String
        Dim term(), pers() As String
        ' Each ending is padded with spaces to four characters, so the coloring loop below can
        ' select a fixed-width span before each line break.
        term = New String() {"e" & Space(3), "es" & Space(2), "e" & Space(3), "ions", "iez" & Space(1), "ent" & Space(1)}
        ' Tabs align the verb column; the seventh entry is the elided first person, used only in
        ' place of index 0.
        pers = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        ecrit = ""
        For i = 0 To 2
            ' Only the first person elides, so "aimer" gives a "que j'" line while tu and il keep
            ' their usual pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                ecrit = ecrit & pers(6) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            Else
                ecrit = ecrit & pers(i) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            End If
        Next
        For i = 3 To 5
            ' ils uses the stressed stem like the singular persons, hence the split at index 5.
            If i = 5 Then
                ecrit = ecrit & pers(i) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            Else
                ecrit = ecrit & pers(i) & Chr(9) & radical.Text & term(i) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ecrit
        ' Starting at 1 makes the first InStr search begin at position 2; each pass resumes after
        ' the previous line feed, and the loop ends when InStr returns 0.
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            ' InStr is 1-based, so the line feed sits at 0-based index i - 1, and Select(i - 5, 4)
            ' covers the four characters just before it, where the padded ending sits.
            Conjugaison.Select(i - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Writes the imperfect subjunctive on radical.Text for all six persons with no accent change;
    ''' "chanter" gives "que je chantasse" through "qu'ils chantassent".
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim ecrit As String
        Dim term(), pers() As String
        ' Endings are padded to seven characters, the length of "assions", to match Select(i - 8,
        ' 7) below.
        term = New String() {"asse" & Space(3), "asses" & Space(2), "ât" & Space(5), "assions", "assiez" & Space(1), "assent" & Space(1)}
        pers = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        ecrit = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                ecrit = ecrit & pers(6) & Chr(9) & radical.Text & term(i) & Chr(13) & Chr(10)
            Else
                ecrit = ecrit & pers(i) & Chr(9) & radical.Text & term(i) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ecrit
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            ' Same position arithmetic as the present tense, with a seven-character span ending
            ' just before each line feed.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Writes the past subjunctive: the present subjunctive of the auxiliary followed by
    ''' participe.Text.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim term1(), term2(), pers1(), pers2() As String
        Dim acc1, i, longu As Integer
        Dim ecrit As String
        '1er groupe: cas général
        term1 = New String() {"sois" & Space(1), "sois" & Space(1), "soit" & Space(1), "soit" & Space(1), "soyons" & Space(1), "soyez" & Space(1), "soient" & Space(1), "soient" & Space(1)}
        ' pers1 separates il/on from elle and ils from elles because the être forms need feminine
        ' and plural agreement on the participle.
        pers1 = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        'autres verbes
        term2 = New String() {"aie" & Space(1), "aies" & Space(1), "ait" & Space(1), "ayons" & Space(1), "ayez" & Space(1), "aient" & Space(1)}
        pers2 = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        ecrit = ""
        ' Any last character other than "*" selects avoir, with six lines and an invariable
        ' participle.
        If derniereL <> "*" Then
            'verbe du premier groupe cas général
            For i = 0 To 5
                ecrit = ecrit & pers2(i) & Chr(9) & term2(i) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For i = 0 To 2
                ecrit = ecrit & pers1(i) & Chr(9) & term1(i) & participe.Text & Chr(13) & Chr(10)
            Next
            ' elle adds "e", nous, vous and ils add "s", and elles adds "es", so "tomber*" gives
            ' "qu'elles soient tombées".
            ecrit = ecrit & pers1(3) & Chr(9) & term1(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For i = 4 To 6
                ecrit = ecrit & pers1(i) & Chr(9) & term1(i) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(7) & Chr(9) & term1(7) & participe.Text & "es" & Chr(13) & Chr(10)
        End If
        Conjugaison.Text = ecrit
        i = 1
        ' Each auxiliary, trailing space included, is searched from one past the previous match.
        ' Repeated forms such as the two "sois " entries therefore land on successive lines, not
        ' on the same one.
        If derniereL <> "*" Then
            For acc1 = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, term2(acc1))
                longu = term2(acc1).Length
                ' Select is 0-based, hence i - 1; the selected length includes the trailing space.
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For acc1 = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, term1(acc1))
                longu = term1(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the pluperfect subjunctive in the past-subjunctive layout, using the imperfect
    ''' subjunctive of être ("fusse") or avoir ("eusse").
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim term1(), term2(), pers1(), pers2() As String
        Dim acc1, i, longu As Integer
        Dim ecrit As String
        term1 = New String() {"fusse" & Space(1), "fusses" & Space(1), "fût" & Space(1), "fût" & Space(1), "fussions" & Space(1), "fussiez" & Space(1), "fussent" & Space(1), "fussent" & Space(1)}
        pers1 = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        term2 = New String() {"eusse" & Space(1), "eusses" & Space(1), "eût" & Space(1), "eussions" & Space(1), "eussiez" & Space(1), "eussent" & Space(1)}
        pers2 = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        ecrit = ""
        If derniereL <> "*" Then
            '1er groupe cas général
            For acc1 = 0 To 5
                ecrit = ecrit & pers2(acc1) & Chr(9) & term2(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For acc1 = 0 To 2
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(3) & Chr(9) & term1(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For acc1 = 4 To 6
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(7) & Chr(9) & term1(7) & participe.Text & "es" & Chr(13) & Chr(10)
        End If
        Conjugaison.Text = ecrit
        i = 1
        If derniereL <> "*" Then
            For acc1 = 0 To 5
                ' Each search starts one past the previous match, so the two "fût " entries in
                ' term1 color the il/on line and then the elle line.
                i = InStr(i + 1, Conjugaison.Text, term2(acc1))
                longu = term2(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For acc1 = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, term1(acc1))
                longu = term1(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Runs on every activation of the form and recomputes all derived fields and boxes from
    ''' AconjuguerG1, so the buttons reflect the verb current at that time.
    ''' </summary>
    Private Sub PremierGroupeNS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim reponse As String
        Dim epa As Integer
        Dim lettre As String

        ' Les cas privilégiés comme aller ont été éliminés
        ' dans le module vérification
        reponse = AconjuguerG1
        ' AconjuguerG1 must not be empty, and once the marker is removed the infinitive needs at
        ' least two letters for the radical below; shorter values make Substring throw.
        derniereL = reponse.Substring(Len(reponse) - 1, 1)
        ' The "*" is removed from the displayed infinitive but stays in derniereL for the compound
        ' tenses.
        If derniereL = "*" Then
            infinitif.Text = reponse.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = reponse
        End If
        '1er groupe
        ' On obtient le radical en retirant les deux dernières lettres de l'infinitif
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        ' On obtient le participe passé
        participe.Text = radical.Text & "é"
        'on considère la première lettre de l'infinitif pour l'élision (j')
        premiereL = infinitif.Text.Substring(0, 1)

        'on continue avec la dernière lettre du radical cas où l'on trouve la lettre accentuée suivie d'un nombre pair de consonnes
        epa = radical.Text.LastIndexOf("é")
        'on considère la dernière lettre du radical
        lettre = radical.Text.Substring(radical.Text.Length - 1)
        ' é becomes è when one letter follows it in the radical, or when two follow and the last
        ' is not "i". "céder" ("céd", é at 1 of 3) gives "cèd" and "régler" ("régl", é at 1 of 4)
        ' gives "règl". "épier" ("épi") and "créer" ("cré") keep their radical.
        If epa >= 0 And (epa = radical.Text.Length - 2 Or (epa = radical.Text.Length - 3 And lettre <> "i")) Then
            'radi1 est donc le radical mis à la bonne accentuation cas d'une consonne seulement comme pour céder :duquel on déduit cède ; céderais etc...
            radi1 = radical.Text.Substring(0, epa) & "è" & radical.Text.Substring(epa + 1)
        Else
            'cas d'une réunion de consonnes ou autre
            radi1 = radical.Text
        End If
        ' on traite le cas d'un L ou T doublé quand il y a déjà un e caduc dans le radical
        epa = radical.Text.LastIndexOf("e")
        'il est tout à fait normal que epa n'est pas de coquille, exemple e s t : 0 1 2
        If epa = radical.Text.Length - 2 Then
            ' For "lever", radical "lev" has "e" at index 1 = 3 - 2, giving "lèv". LastIndexOf
            ' returns -1 when there is no plain e, as in "céd", so such verbs take the Else
            ' branch.
            radi2 = radical.Text.Substring(0, epa) & "è" & radical.Text.Substring(epa + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        ' The mute-e stem overrides any result of the é test for radi1, so these verbs also use
        ' "è" in every stressed person.
        If peser = True Then
            radi1 = radi2
        End If
       
    End Sub

    ''' <summary>
    ''' Writes the present conditional without "que"; the singular persons and ils use radi1, so
    ''' "céder" gives "je cèderais".
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim ecrit As String
        Dim term(), pers() As String
        ' Endings are padded to seven characters; "eraient" already has seven.
        term = New String() {"erais" & Space(2), "erais" & Space(2), "erait" & Space(2), "erions" & Space(1), "eriez" & Space(2), "eraient"}
        pers = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
        ecrit = ""
        For i = 0 To 2
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                ecrit = ecrit & pers(6) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            Else
                ecrit = ecrit & pers(i) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            End If
        Next
        For i = 3 To 5
            If i = 5 Then
                ecrit = ecrit & pers(i) & Chr(9) & radi1 & term(i) & Chr(13) & Chr(10)
            Else
                ' nous and vous keep the radical of céder ("nous céderions"), but a mute e takes
                ' its grave accent in every person, e.g. "nous lèverions".
                ecrit = ecrit & pers(i) & Chr(9) & radi2 & term(i) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ecrit
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            ' A seven-character span ending just before each line feed, matching the padded
            ' endings.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Writes the first form of the past conditional, "serais" for être verbs or "aurais" for
    ''' avoir, plus the participle with the same agreement as the past subjunctive.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim term1(), term2(), pers1(), pers2() As String
        Dim acc1, i, longu As Integer
        Dim ecrit As String
        term1 = New String() {"serais" & Space(1), "serais" & Space(1), "serait" & Space(1), "serait" & Space(1), "serions" & Space(1), "seriez" & Space(1), "seraient" & Space(1), "seraient" & Space(1)}
        pers1 = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        term2 = New String() {"aurais" & Space(1), "aurais" & Space(1), "aurait" & Space(1), "aurions" & Space(1), "auriez" & Space(1), "auraient" & Space(1)}
        pers2 = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        ecrit = ""
        If derniereL <> "*" Then
            'verbe du premier groupe cas général
            For acc1 = 0 To 5
                ecrit = ecrit & pers2(acc1) & Chr(9) & term2(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For acc1 = 0 To 2
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(3) & Chr(9) & term1(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For acc1 = 4 To 6
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(7) & Chr(9) & term1(7) & participe.Text & "es" & Chr(13) & Chr(10)
        End If
        Conjugaison.Text = ecrit
        i = 1
        If derniereL <> "*" Then
            For acc1 = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, term2(acc1))
                longu = term2(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For acc1 = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, term1(acc1))
                longu = term1(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the second form of the past conditional: the same auxiliaries as the pluperfect
    ''' subjunctive, without "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim term1(), term2(), pers1(), pers2() As String
        Dim acc1, i, longu As Integer
        Dim ecrit As String
        term1 = New String() {"fusse" & Space(1), "fusses" & Space(1), "fût" & Space(1), "fût" & Space(1), "fussions" & Space(1), "fussiez" & Space(1), "fussent" & Space(1), "fussent" & Space(1)}
        pers1 = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        term2 = New String() {"eusse" & Space(1), "eusses" & Space(1), "eût" & Space(1), "eussions" & Space(1), "eussiez" & Space(1), "eussent" & Space(1)}
        pers2 = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        ecrit = ""
        If derniereL <> "*" Then
            'verbe du premier groupe cas général
            For acc1 = 0 To 5
                ecrit = ecrit & pers2(acc1) & Chr(9) & term2(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For acc1 = 0 To 2
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(3) & Chr(9) & term1(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For acc1 = 4 To 6
                ecrit = ecrit & pers1(acc1) & Chr(9) & term1(acc1) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            ecrit = ecrit & pers1(7) & Chr(9) & term1(7) & participe.Text & "es" & Chr(13) & Chr(10)
        End If
        Conjugaison.Text = ecrit
        i = 1
        If derniereL <> "*" Then
            For acc1 = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, term2(acc1))
                longu = term2(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For acc1 = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, term1(acc1))
                longu = term1(acc1).Length
                Conjugaison.Select(i - 1, longu)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Closes PremierGroupeN as well as this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeN.Close()
        Me.Close()
    End Sub
End Class
