''' <summary>
''' Builds six-line conjugation tables for verbs that follow the courir pattern, in the subjunctive
''' and conditional, and colours part of each line. Choosing a verb in Verbes, or activating the
''' form, sets the radical (the infinitive without its last two letters), the past participle (the
''' radical plus "u") and premiereL, the verb's first letter. Choosing a verb also stores it in
''' Aconjuguer. Each tense button reads these labels and premiereL and writes the table into
''' Conjugaison. Simple tenses then get red endings and compound tenses a blue auxiliary, so the
''' labels must be filled before a tense button is used.
''' </summary>
Public Class TroisiemeCourisS
    'Troisième groupe : Les verbes du 3eme groupe. Courir les verbes suivant ce modèle les subjonctif et conditionel.
    Dim premiereL As String 'première lettre du verbe.
    ''' <summary>
    ''' Present subjunctive: each line is pronoun, tab, radical, ending, so with radical "cour" the
    ''' first line reads "que je", tabs, then "coure".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'Pour le radical.
        Dim k As Integer
        ' Endings are padded with spaces to exactly four characters so the red highlight can use
        ' one fixed offset from each line end.
        Dim FINDES(5) As String
        FINDES(0) = "e   "
        FINDES(1) = "es  "
        FINDES(2) = "e   "
        FINDES(3) = "ions"
        FINDES(4) = "iez "
        FINDES(5) = "ent "
        'Pour le pronom.
        Dim PRONOM(6) As String
        ' The tabs after each pronoun line up the verb column; index 6 holds the elided pronoun,
        ' used only on the first line.
        PRONOM(0) = "que je " & vbTab & vbTab
        PRONOM(1) = "que tu " & vbTab & vbTab
        PRONOM(2) = "qu'il, elle, on "
        PRONOM(3) = "que nous " & vbTab
        PRONOM(4) = "que vous " & vbTab
        PRONOM(5) = "qu'ils, elles " & vbTab
        PRONOM(6) = "que j' " & vbTab & vbTab
        Dim finaletexte As String
        finaletexte = ""
        For k = 0 To 5
            ' Only the first line (k = 0) is elided, and only when the verb starts with one of
            ' these vowels; every other line takes its own pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                  premiereL = "u" Or premiereL = "é") And k = 0 Then                    'Le je est remplacé par le j'
                finaletexte = finaletexte & PRONOM(6) & vbTab & radical.Text & FINDES(k) & vbCrLf
            Else
                finaletexte = finaletexte & PRONOM(k) & vbTab & radical.Text & FINDES(k) & vbCrLf
            End If
        Next
        ' The whole table is set at once before colouring, since the highlight positions are read
        ' back from Conjugaison.Text.
        Conjugaison.Text = finaletexte
        Dim posi As Integer
        posi = 1
        ' The search starts at position 2 and resumes after each line feed found; six lines give
        ' six passes, then InStr returns 0 and the loop ends.
        Do While posi <> 0
            posi = InStr(posi + 1, Conjugaison.Text, vbLf)
            If posi = 0 Then Exit Do
            ' InStr gives the 1-based position p of the line feed, and a 0-based start of p - 5
            ' with length 4 covers the four characters just before it, which are the padded
            ' ending.
            Conjugaison.Select(posi - 5, 4)   'la terminaison sera toujours à 5 caractères avant le saut de ligne.
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    ''' <summary>
    ''' Imperfect subjunctive, built like the present but with seven-character endings.
    ''' </summary>
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'Pour le radical.
        Dim k As Integer
        Dim FINDES(5) As String
        ' Every ending is padded to seven characters, for example "ût" plus five spaces, to match
        ' the highlight width.
        FINDES(0) = "usse   "
        FINDES(1) = "usses  "
        FINDES(2) = "ût     "
        FINDES(3) = "ussions"
        FINDES(4) = "ussiez "
        FINDES(5) = "ussent "
        'Pour le pronom.
        Dim PRONOM(6) As String
        PRONOM(0) = "que je " & vbTab & vbTab
        PRONOM(1) = "que tu " & vbTab & vbTab
        PRONOM(2) = "qu'il, elle, on "
        PRONOM(3) = "que nous " & vbTab
        PRONOM(4) = "que vous " & vbTab
        PRONOM(5) = "qu'ils, elles " & vbTab
        PRONOM(6) = "que j' " & vbTab & vbTab
        Dim finaletexte As String
        finaletexte = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                  premiereL = "u" Or premiereL = "é") And k = 0 Then                    'Le je est remplacé par le j'
                finaletexte = finaletexte & PRONOM(6) & vbTab & radical.Text & FINDES(k) & vbCrLf
            Else
                finaletexte = finaletexte & PRONOM(k) & vbTab & radical.Text & FINDES(k) & vbCrLf
            End If
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer
        posi = 1
        Do While posi <> 0
            posi = InStr(posi + 1, Conjugaison.Text, vbLf)
            If posi = 0 Then Exit Do
            ' Same arithmetic as the present, with width 7: start p - 8, length 7.
            Conjugaison.Select(posi - 8, 7)   'la terminaison sera toujours à 8 caractères avant le saut de ligne.
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    ''' <summary>
    ''' Past subjunctive: the auxiliary avoir plus the participle, so it uses no radical and no
    ''' elision test.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Here FINDES holds auxiliary forms, not endings; each keeps one trailing space that
        ' separates it from the participle and is included in the blue highlight.
        Dim FINDES(5) As String 'Terminaison.
        FINDES(0) = "aie "
        FINDES(1) = "aies "
        FINDES(2) = "ait "
        FINDES(3) = "ayons "
        FINDES(4) = "ayez "
        FINDES(5) = "aient "
        Dim PRONOM(5) As String 'Pronom.
        ' Every auxiliary form starts with a vowel, so the first pronoun here is the elided one.
        PRONOM(0) = "que j' " & vbTab & vbTab
        PRONOM(1) = "que tu " & vbTab & vbTab
        PRONOM(2) = "qu'il, elle, on "
        PRONOM(3) = "que nous " & vbTab
        PRONOM(4) = "que vous " & vbTab
        PRONOM(5) = "qu'ils, elles " & vbTab
        Dim i As Integer
        Dim finaletexte As String
        finaletexte = ""
        For i = 0 To 5
            ' With participle "couru" the first line is "que j'", tabs, then "aie couru".
            finaletexte = finaletexte & PRONOM(i) & vbTab & FINDES(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer 'Position de la terminaison
        Dim long1 As Integer 'Longueur de la terminaison.
        Dim j As Integer
        posi = 1
        For j = 0 To 5
            ' Each search resumes just past the previous match, so each auxiliary is found on its
            ' own line, in order, rather than earlier in the text.
            posi = InStr(posi + 1, Conjugaison.Text, FINDES(j))
            long1 = FINDES(j).Length
            ' InStr is 1-based while Select is 0-based, hence posi - 1.
            Conjugaison.Select(posi - 1, long1)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    ''' Pluperfect subjunctive: same layout and blue highlighting as the past, using the imperfect
    ''' subjunctive of avoir.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim FINDES(5) As String 'Terminaison.
        FINDES(0) = "eusse "
        FINDES(1) = "eusses "
        FINDES(2) = "eût "
        FINDES(3) = "eussions "
        FINDES(4) = "eussiez "
        FINDES(5) = "eussent "
        Dim PRONOM(5) As String 'Pronom.
        PRONOM(0) = "que j' " & vbTab & vbTab
        PRONOM(1) = "que tu " & vbTab & vbTab
        PRONOM(2) = "qu'il, elle, on "
        PRONOM(3) = "que nous " & vbTab
        PRONOM(4) = "que vous " & vbTab
        PRONOM(5) = "qu'ils, elles " & vbTab
        Dim i As Integer
        Dim finaletexte As String
        finaletexte = ""
        For i = 0 To 5
            finaletexte = finaletexte & PRONOM(i) & vbTab & FINDES(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer 'Position de la terminaison
        Dim long1 As Integer 'Longueur de la terminaison.
        Dim j As Integer
        posi = 1
        For j = 0 To 5
            posi = InStr(posi + 1, Conjugaison.Text, FINDES(j))
            long1 = FINDES(j).Length
            Conjugaison.Select(posi - 1, long1)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    ''' Present conditional: radical plus one of six endings, with the same elision rule as the
    ''' subjunctive but pronouns without "que".
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        'Pour le radical.
        Dim k As Integer
        Dim FINDES(5) As String
        ' Padded to six characters, the width of "raient", which needs no padding.
        FINDES(0) = "rais  "
        FINDES(1) = "rais  "
        FINDES(2) = "rait  "
        FINDES(3) = "rions "
        FINDES(4) = "riez  "
        FINDES(5) = "raient"
        'Pour le pronom.
        Dim PRONOM(6) As String
        PRONOM(0) = "je " & vbTab & vbTab
        PRONOM(1) = "tu " & vbTab & vbTab
        PRONOM(2) = "il, elle, on "
        PRONOM(3) = "nous " & vbTab
        PRONOM(4) = "vous " & vbTab
        PRONOM(5) = "ils, elles " & vbTab
        PRONOM(6) = "j' " & vbTab & vbTab
        Dim finaletexte As String
        finaletexte = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                  premiereL = "u" Or premiereL = "é") And k = 0 Then                    'Le je est remplacé par le j'
                finaletexte = finaletexte & PRONOM(6) & vbTab & radical.Text & FINDES(k) & vbCrLf
            Else
                finaletexte = finaletexte & PRONOM(k) & vbTab & radical.Text & FINDES(k) & vbCrLf
            End If
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer
        posi = 1
        Do While posi <> 0
            posi = InStr(posi + 1, Conjugaison.Text, vbLf)
            If posi = 0 Then Exit Do
            ' Width 6: start p - 7 and length 6 select the ending before each line feed.
            Conjugaison.Select(posi - 7, 6)   'la terminaison sera toujours à 7 caractères avant le saut de ligne.
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    ''' <summary>
    ''' Past conditional, first form: the conditional of avoir plus the participle, highlighted like
    ''' the compound subjunctive tenses.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim FINDES(5) As String 'Terminaison.
        ' "aurais " appears twice; because each search starts after the previous match, the second
        ' copy is found on the second line.
        FINDES(0) = "aurais "
        FINDES(1) = "aurais "
        FINDES(2) = "aurait "
        FINDES(3) = "aurions "
        FINDES(4) = "auriez "
        FINDES(5) = "auraient "
        Dim PRONOM(5) As String 'Pronom.
        PRONOM(0) = "j' " & vbTab & vbTab
        PRONOM(1) = "tu " & vbTab & vbTab
        PRONOM(2) = "il, elle, on "
        PRONOM(3) = "nous " & vbTab
        PRONOM(4) = "vous " & vbTab
        PRONOM(5) = "ils, elles " & vbTab
        Dim i As Integer
        Dim finaletexte As String
        finaletexte = ""
        For i = 0 To 5
            finaletexte = finaletexte & PRONOM(i) & vbTab & FINDES(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer 'Position de la terminaison
        Dim long1 As Integer 'Longueur de la terminaison.
        Dim j As Integer
        posi = 1
        For j = 0 To 5
            posi = InStr(posi + 1, Conjugaison.Text, FINDES(j))
            long1 = FINDES(j).Length
            Conjugaison.Select(posi - 1, long1)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    ''' Past conditional, second form: the same auxiliary forms as the pluperfect subjunctive, but
    ''' with pronouns without "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim FINDES(5) As String 'Terminaison.
        FINDES(0) = "eusse "
        FINDES(1) = "eusses "
        FINDES(2) = "eût "
        FINDES(3) = "eussions "
        FINDES(4) = "eussiez "
        FINDES(5) = "eussent "
        Dim PRONOM(5) As String 'Pronom.
        PRONOM(0) = "j' " & vbTab & vbTab
        PRONOM(1) = "tu " & vbTab & vbTab
        PRONOM(2) = "il, elle, on "
        PRONOM(3) = "nous " & vbTab
        PRONOM(4) = "vous " & vbTab
        PRONOM(5) = "ils, elles " & vbTab
        Dim i As Integer
        Dim finaletexte As String
        finaletexte = ""
        For i = 0 To 5
            finaletexte = finaletexte & PRONOM(i) & vbTab & FINDES(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = finaletexte
        Dim posi As Integer 'Position de la terminaison
        Dim long1 As Integer 'Longueur de la terminaison.
        Dim j As Integer
        posi = 1
        For j = 0 To 5
            posi = InStr(posi + 1, Conjugaison.Text, FINDES(j))
            long1 = FINDES(j).Length
            Conjugaison.Select(posi - 1, long1)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    ''' Refreshes the labels and premiereL from the chosen verb and writes it to Aconjuguer, which
    ''' the Activated handler reads back.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString   'Changement du verbe
        Aconjuguer = infinitif.Text
        ' Drops the last two letters of the infinitive: "courir" gives "cour", "parcourir" gives
        ' "parcour".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2) 'prendre le radical.
        ' The participle is the radical plus "u", for example "couru" or "parcouru".
        participe.Text = radical.Text & "u"                           'Le participe passé.
        ' Used only by the elision test in the simple-tense handlers.
        premiereL = infinitif.Text.Substring(0, 1) 'Recherche de la première lettre du verbe.
    End Sub
    ''' <summary>
    ''' Each time the form becomes active, the labels and premiereL are rebuilt from Aconjuguer, so
    ''' they show the verb last stored there.
    ''' </summary>
    Private Sub TroisiemeCourirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = Aconjuguer 'pour que les labels de ce Form soient mis à jour.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2) 'prendre le radical.
        participe.Text = radical.Text & "u"                           'Le participe passé.
        premiereL = infinitif.Text.Substring(0, 1) 'Recherche de la première lettre du verbe.
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeCourir.Close()
        Me.Close()
    End Sub
End Class
