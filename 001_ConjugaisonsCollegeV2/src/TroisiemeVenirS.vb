''' <summary>
''' Displays French conjugation tables for verbs conjugated like venir, whose stem is the infinitive
''' minus its last four letters, in the rich text box Conjugaison. The verb comes from the Verbes
''' list or from Aconjuguer. Selecting a verb or activating the form fills infinitif, radical and
''' participe and the fields premiereL and derniereL, and every tense button reads them afterwards.
''' Simple tenses join a pronoun, the radical and a padded ending, then color that ending red by its
''' position before each line feed. Compound tenses join a pronoun, an auxiliary form and the
''' participle, then color the auxiliary blue by searching for it; a trailing "*" on the verb
''' chooses être with agreement endings instead of avoir.
''' </summary>
Public Class TroisiemeVenirS
    ''' <summary>
    ''' First letter of the infinitive; a lowercase a, e, i, o, u or é switches the first
    ''' simple-tense line to the elided j' pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the chosen entry; "*" selects the être rows with agreement suffixes, and
    ''' any other character selects the six avoir rows.
    ''' </summary>
    Dim derniereL As String
    ''' <summary>
    ''' Present subjunctive: each of the six lines is a pronoun, a tab, radical.Text and a
    ''' seven-character ending, followed by vbNewLine.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim Pronoms(0 To 6) As String
        Dim Tout As String
        Dim Terminaison(0 To 5) As String
        Dim i As Integer

        ' Every ending is padded with spaces to exactly seven characters, because the coloring
        ' loop below selects a fixed seven characters before each line feed.
        Terminaison(0) = "ienne  "
        Terminaison(1) = "iennes "
        Terminaison(2) = "ienne  "
        Terminaison(3) = "enions "
        Terminaison(4) = "eniez  "
        Terminaison(5) = "iennent"

        Pronoms(0) = "que je " & vbTab & vbTab
        Pronoms(1) = "que tu " & vbTab & vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " & vbTab
        Pronoms(4) = "que vous " & vbTab
        Pronoms(5) = "qu'ils, elles " & vbTab
        ' Index 6 holds the elided first-person form and replaces index 0 on the first line only;
        ' it is never a row of its own.
        Pronoms(6) = "que j' " & vbTab & vbTab


        Tout = ""
        i = 0
        Do
            ' Elision applies only when i = 0. For "intervenir", premiereL is "i", so the first
            ' line reads "que j'", tabs, "interv" and "ienne  ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Tout = Tout & Pronoms(6) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            Else
                Tout = Tout & Pronoms(i) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            End If
            i = i + 1
        Loop Until i > 5

        ' The coloring pass must come after this assignment, since it searches the text just
        ' written.
        Conjugaison.Text = Tout

        'coloriage des terminaisons
        i = 1
        ' The search starts at 2, then at one past each line feed found, so the lines are walked
        ' in order. The rich text box keeps one line feed per line, so with the line feed at
        ' one-based position i, zero-based i - 8 through i - 2 are the seven padded ending
        ' characters before it.
        Do
            'on cherche la prochaine occurence du "retour à la ligne"
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'on s'arrête quand "i"  est égal à zéro, c'est-à-dire la dernière fois où on a trouvé l'occurence "retour à la ligne"
            If i = 0 Then
                ' InStr returns 0 once no line feed follows the last one, which ends the loop
                ' after the sixth line.
                Exit Do
            End If
            'Select Case pour sélectionner puis changer la couleur de la police
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop


    End Sub

    ''' <summary>
    ''' Imperfect subjunctive, built like the present. The endings are padded to eight characters
    ''' while the coloring still selects seven, so the first letter of each ending, such as the i of
    ''' "insse", keeps its default color.
    ''' </summary>
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click


        Dim Pronoms(0 To 6) As String
        Dim Tout As String
        Dim Terminaison(0 To 5) As String
        Dim i As Integer


        Terminaison(0) = "insse   "
        Terminaison(1) = "insses  "
        ' The circumflex third-person form is padded with five spaces to keep the eight-character
        ' width that the position-based coloring depends on.
        Terminaison(2) = "înt     "
        Terminaison(3) = "inssions"
        Terminaison(4) = "inssiez "
        Terminaison(5) = "inssent "

        Pronoms(0) = "que je " & vbTab & vbTab
        Pronoms(1) = "que tu " & vbTab & vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " & vbTab
        Pronoms(4) = "que vous " & vbTab
        Pronoms(5) = "qu'ils, elles " & vbTab
        Pronoms(6) = "que j' " & vbTab & vbTab


        Tout = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Tout = Tout & Pronoms(6) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            Else
                Tout = Tout & Pronoms(i) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = Tout

        'coloriage des terminaisons
        i = 1
        Do
            'on cherche la prochaine occurence du "retour à la ligne"
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'on s'arrête quand "i"  est égal à zéro, c'est-à-dire la dernière fois où on a trouvé l'occurence "retour à la ligne"
            If i = 0 Then
                Exit Do
            End If
            'Select Case pour sélectionner puis changer la couleur de la police
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub


    ''' <summary>
    ''' Past subjunctive: six avoir lines, or eight être lines when derniereL is "*", so that il and
    ''' elle, and ils and elles, can take different agreement suffixes.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim TerminaisonPU(0 To 7) As String
        Dim TerminaisonS(0 To 5) As String
        Dim PronomsPU(0 To 7) As String
        Dim PronomsS(0 To 5) As String
        Dim posDeb As Integer
        Dim posFin As Integer
        Dim i As Integer
        Dim Tout As String

        TerminaisonPU(0) = "sois "
        TerminaisonPU(1) = "sois "
        TerminaisonPU(2) = "soit "
        TerminaisonPU(3) = "soit "
        TerminaisonPU(4) = "soyons "
        TerminaisonPU(5) = "soyez "
        TerminaisonPU(6) = "soient "
        TerminaisonPU(7) = "soient "

        PronomsPU(0) = "que je " & vbTab & vbTab
        PronomsPU(1) = "que tu " & vbTab & vbTab
        PronomsPU(2) = "qu'il, on " & vbTab & vbTab
        PronomsPU(3) = "qu'elle " & vbTab & vbTab
        PronomsPU(4) = "que nous " & vbTab
        PronomsPU(5) = "que vous " & vbTab
        PronomsPU(6) = "qu'ils " & vbTab & vbTab
        PronomsPU(7) = "qu'elles " & vbTab & vbTab

        TerminaisonS(0) = "aie "
        TerminaisonS(1) = "aies "
        TerminaisonS(2) = "ait "
        TerminaisonS(3) = "ayons "
        TerminaisonS(4) = "ayez "
        TerminaisonS(5) = "aient "

        PronomsS(0) = "que j' " & vbTab & vbTab
        PronomsS(1) = "que tu " & vbTab & vbTab
        PronomsS(2) = "qu'il, elle, on "
        PronomsS(3) = "que nous " & vbTab
        PronomsS(4) = "que vous " & vbTab
        PronomsS(5) = "qu'ils, elles " & vbTab

        Tout = ""
        ' Without "*", the participle is used unchanged; for "obtenir" the first line is "que j'",
        ' tabs, "aie " and "obtenu".
        If derniereL <> "*" Then
            For i = 0 To 5
                Tout = Tout & PronomsS(i) & vbTab & TerminaisonS(i) & participe.Text & vbNewLine
            Next
        Else
            For i = 0 To 2
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & vbNewLine
            Next
            ' Agreement: the elle row adds "e", rows 4 to 6 add "s" and the elles row adds "es",
            ' giving "devenu", "devenue", "devenus" and "devenues" for "devenir*".
            Tout = Tout & PronomsPU(3) & vbTab & TerminaisonPU(3) & participe.Text & "e" & vbNewLine
            For i = 4 To 6
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & "s" & vbNewLine
            Next
            Tout = Tout & PronomsPU(7) & vbTab & TerminaisonPU(7) & participe.Text & "es" & vbNewLine
        End If
        Conjugaison.Text = Tout

        ' Each InStr starts one past the previous match, so the two identical "soit " rows land on
        ' successive lines instead of the same one. Each auxiliary must therefore occur after the
        ' previous one.
        posDeb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonS(i))
                posFin = TerminaisonS(i).Length
                ' Subtracting 1 turns InStr's one-based position into the box's zero-based index;
                ' the selected length includes the auxiliary's trailing space.
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonPU(i))
                posFin = TerminaisonPU(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Pluperfect subjunctive, with the same layout, agreement rows and blue coloring as
    ''' Passe_Click, using eusse forms for avoir and fusse forms for être.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim TerminaisonPU(0 To 7) As String
        Dim TerminaisonS(0 To 5) As String
        Dim PronomsPU(0 To 7) As String
        Dim PronomsS(0 To 5) As String
        Dim posDeb As Integer
        Dim posFin As Integer
        Dim i As Integer
        Dim Tout As String

        TerminaisonPU(0) = "fusse "
        TerminaisonPU(1) = "fusses "
        TerminaisonPU(2) = "fût "
        TerminaisonPU(3) = "fût "
        TerminaisonPU(4) = "fussions "
        TerminaisonPU(5) = "fussiez "
        TerminaisonPU(6) = "fussent "
        TerminaisonPU(7) = "fussent "

        PronomsPU(0) = "que je " & vbTab & vbTab
        PronomsPU(1) = "que tu " & vbTab & vbTab
        PronomsPU(2) = "qu'il, on " & vbTab & vbTab
        PronomsPU(3) = "qu'elle " & vbTab & vbTab
        PronomsPU(4) = "que nous " & vbTab
        PronomsPU(5) = "que vous " & vbTab
        PronomsPU(6) = "qu'ils " & vbTab & vbTab
        PronomsPU(7) = "qu'elles " & vbTab & vbTab

        TerminaisonS(0) = "eusse "
        TerminaisonS(1) = "eusses "
        TerminaisonS(2) = "eût "
        TerminaisonS(3) = "eussions "
        TerminaisonS(4) = "eussiez "
        TerminaisonS(5) = "eussent "

        PronomsS(0) = "que j' " & vbTab & vbTab
        PronomsS(1) = "que tu " & vbTab & vbTab
        PronomsS(2) = "qu'il, elle, on "
        PronomsS(3) = "que nous " & vbTab
        PronomsS(4) = "que vous " & vbTab
        PronomsS(5) = "qu'ils, elles " & vbTab

        Tout = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                Tout = Tout & PronomsS(i) & vbTab & TerminaisonS(i) & participe.Text & vbNewLine
            Next
        Else
            For i = 0 To 2
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & vbNewLine
            Next
            Tout = Tout & PronomsPU(3) & vbTab & TerminaisonPU(3) & participe.Text & "e" & vbNewLine
            For i = 4 To 6
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & "s" & vbNewLine
            Next
            Tout = Tout & PronomsPU(7) & vbTab & TerminaisonPU(7) & participe.Text & "es" & vbNewLine
        End If
        Conjugaison.Text = Tout

        posDeb = 1

        ' The duplicate "fût " and "fussent " rows are told apart by the same advancing search
        ' start as in Passe_Click.
        If derniereL <> "*" Then
            For i = 0 To 5
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonS(i))
                posFin = TerminaisonS(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonPU(i))
                posFin = TerminaisonPU(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Present conditional, built like the present subjunctive but with pronouns lacking "que" and
    ''' with endings padded to ten characters.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim Pronoms(0 To 6) As String
        Dim Tout As String
        Dim Terminaison(0 To 5) As String
        Dim i As Integer


        Terminaison(0) = "iendrais  "
        Terminaison(1) = "iendrais  "
        Terminaison(2) = "iendrait  "
        Terminaison(3) = "iendrions "
        Terminaison(4) = "iendriez  "
        Terminaison(5) = "iendraient"

        Pronoms(0) = "je " & vbTab & vbTab
        Pronoms(1) = "tu " & vbTab & vbTab
        Pronoms(2) = "il, elle, on "
        Pronoms(3) = "nous " & vbTab
        Pronoms(4) = "vous " & vbTab
        Pronoms(5) = "ils, elles " & vbTab
        Pronoms(6) = "j' " & vbTab & vbTab


        Tout = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Tout = Tout & Pronoms(6) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            Else
                Tout = Tout & Pronoms(i) & vbTab & radical.Text & Terminaison(i) & vbNewLine
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = Tout

        'coloriage des terminaisons
        i = 1
        ' Select(i - 10, 9) takes the nine characters just before each line feed, which are the
        ' last nine of the ten-character ending, so its leading i keeps its default color.
        Do
            'on cherche la prochaine occurence du "retour à la ligne"
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'on s'arrête quand "i"  est égal à zéro, c'est-à-dire la dernière fois où on a trouvé l'occurence "retour à la ligne"
            If i = 0 Then
                Exit Do
            End If
            'Select Case pour sélectionner puis changer la couleur de la police
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Past conditional, first form: serais forms for être and aurais forms for avoir, with the
    ''' same agreement rows and search-based blue coloring as Passe_Click.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim TerminaisonPU(0 To 7) As String
        Dim TerminaisonS(0 To 5) As String
        Dim PronomsPU(0 To 7) As String
        Dim PronomsS(0 To 5) As String
        Dim posDeb As Integer
        Dim posFin As Integer
        Dim i As Integer
        Dim Tout As String

        TerminaisonPU(0) = "serais "
        TerminaisonPU(1) = "serais "
        TerminaisonPU(2) = "serait "
        TerminaisonPU(3) = "serait "
        TerminaisonPU(4) = "serions "
        TerminaisonPU(5) = "seriez "
        TerminaisonPU(6) = "seraient "
        TerminaisonPU(7) = "seraient "

        PronomsPU(0) = "je " & vbTab & vbTab
        PronomsPU(1) = "tu " & vbTab & vbTab
        PronomsPU(2) = "il, on " & vbTab
        PronomsPU(3) = "elle " & vbTab & vbTab
        PronomsPU(4) = "nous " & vbTab
        PronomsPU(5) = "vous " & vbTab
        PronomsPU(6) = "ils " & vbTab & vbTab
        PronomsPU(7) = "elles " & vbTab

        TerminaisonS(0) = "aurais "
        TerminaisonS(1) = "aurais "
        TerminaisonS(2) = "aurait "
        TerminaisonS(3) = "aurions "
        TerminaisonS(4) = "auriez "
        TerminaisonS(5) = "auraient "

        PronomsS(0) = "j' " & vbTab & vbTab
        PronomsS(1) = "tu " & vbTab & vbTab
        PronomsS(2) = "il, elle, on "
        PronomsS(3) = "nous " & vbTab
        PronomsS(4) = "vous " & vbTab
        PronomsS(5) = "ils, elles " & vbTab

        Tout = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                Tout = Tout & PronomsS(i) & vbTab & TerminaisonS(i) & participe.Text & vbNewLine
            Next
        Else
            For i = 0 To 2
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & vbNewLine
            Next
            Tout = Tout & PronomsPU(3) & vbTab & TerminaisonPU(3) & participe.Text & "e" & vbNewLine
            For i = 4 To 6
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & "s" & vbNewLine
            Next
            Tout = Tout & PronomsPU(7) & vbTab & TerminaisonPU(7) & participe.Text & "es" & vbNewLine
        End If
        Conjugaison.Text = Tout

        posDeb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonS(i))
                posFin = TerminaisonS(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonPU(i))
                posFin = TerminaisonPU(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Past conditional, second form: the same auxiliary forms as PlusParfait_Click, paired with
    ''' pronouns lacking "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim TerminaisonPU(0 To 7) As String
        Dim TerminaisonS(0 To 5) As String
        Dim PronomsPU(0 To 7) As String
        Dim PronomsS(0 To 5) As String
        Dim posDeb As Integer
        Dim posFin As Integer
        Dim i As Integer
        Dim Tout As String

        TerminaisonPU(0) = "fusse "
        TerminaisonPU(1) = "fusses "
        TerminaisonPU(2) = "fût "
        TerminaisonPU(3) = "fût "
        TerminaisonPU(4) = "fussions "
        TerminaisonPU(5) = "fussiez "
        TerminaisonPU(6) = "fussent "
        TerminaisonPU(7) = "fussent "

        PronomsPU(0) = "je " & vbTab & vbTab
        PronomsPU(1) = "tu " & vbTab & vbTab
        PronomsPU(2) = "il, on " & vbTab
        PronomsPU(3) = "elle " & vbTab & vbTab
        PronomsPU(4) = "nous " & vbTab
        PronomsPU(5) = "vous " & vbTab
        PronomsPU(6) = "ils " & vbTab & vbTab
        PronomsPU(7) = "elles " & vbTab

        TerminaisonS(0) = "eusse "
        TerminaisonS(1) = "eusses "
        TerminaisonS(2) = "eût "
        TerminaisonS(3) = "eussions "
        TerminaisonS(4) = "eussiez "
        TerminaisonS(5) = "eussent "

        PronomsS(0) = "j' " & vbTab & vbTab
        PronomsS(1) = "tu " & vbTab & vbTab
        PronomsS(2) = "il, elle, on "
        PronomsS(3) = "nous " & vbTab
        PronomsS(4) = "vous " & vbTab
        PronomsS(5) = "ils, elles " & vbTab

        Tout = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                Tout = Tout & PronomsS(i) & vbTab & TerminaisonS(i) & participe.Text & vbNewLine
            Next
        Else
            For i = 0 To 2
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & vbNewLine
            Next
            Tout = Tout & PronomsPU(3) & vbTab & TerminaisonPU(3) & participe.Text & "e" & vbNewLine
            For i = 4 To 6
                Tout = Tout & PronomsPU(i) & vbTab & TerminaisonPU(i) & participe.Text & "s" & vbNewLine
            Next
            Tout = Tout & PronomsPU(7) & vbTab & TerminaisonPU(7) & participe.Text & "es" & vbNewLine
        End If
        Conjugaison.Text = Tout

        posDeb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonS(i))
                posFin = TerminaisonS(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                posDeb = InStr(posDeb + 1, Conjugaison.Text, TerminaisonPU(i))
                posFin = TerminaisonPU(i).Length
                Conjugaison.Select(posDeb - 1, posFin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the fields that every tense handler reads from the chosen entry. It also stores the
    ''' entry in Aconjuguer, so the Activated handler later derives the same values.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim Texte As String
        Texte = Verbes.SelectedItem.ToString
        Aconjuguer = Texte
        ' An empty entry would make the start index -1 and throw, so every list entry needs at
        ' least one character.
        derniereL = Texte.Substring(Len(Texte) - 1, 1)
        If derniereL = "*" Then
            ' Drops the "*" marker so it never reaches the displayed infinitive: "devenir*"
            ' becomes "devenir".
            infinitif.Text = Texte.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Texte
        End If
        ' Cuts off the last four letters, so "devenir" gives radical "dev" and participle
        ' "devenu". An infinitive shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "enu"
        ' Taken from the infinitive after the marker is removed, so the elision test sees the real
        ' first letter.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active and repeats the list handler's derivation from
    ''' Aconjuguer, so a verb set before the form is shown is ready for the tense buttons.
    ''' Aconjuguer needs at least one character, plus four after any marker, as in the list handler.
    ''' </summary>
    Private Sub TroisiemeVenirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim TexteCommandeArgument As String
        TexteCommandeArgument = Aconjuguer
        derniereL = TexteCommandeArgument.Substring(Len(TexteCommandeArgument) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = TexteCommandeArgument.Substring(0, Aconjuguer.Length - 1)
        Else
            infinitif.Text = TexteCommandeArgument
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "enu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Closes TroisiemeVenir first, then this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeVenir.Close()
        Me.Close()
    End Sub
End Class
