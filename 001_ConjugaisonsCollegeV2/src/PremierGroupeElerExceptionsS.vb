''' <summary>
''' Builds and shows French conjugation tables for one verb, taking the verb from the Verbes list or
''' from the shared AconjuguerG1 value. It splits the verb into an infinitive, a radical (the
''' infinitive minus its last four characters) and a participle (the radical plus "elé"). The list
''' and Activated handlers set premiereL and derniereL, which each tense button then reads.
''' premiereL picks the elided first pronoun when the verb starts with a vowel, and a trailing "*"
''' in derniereL switches the compound tenses to the sois/fusse/serais auxiliaries with agreement
''' endings. Simple tenses add fixed-width endings to the radical and colour them red by their
''' distance from each line break; compound tenses colour each auxiliary blue by searching for them
''' in order.
''' </summary>
Public Class PremierGroupeElerExceptionsS
    ''' <summary>
    ''' First character of the infinitive, set by the list and Activated handlers. The simple tenses
    ''' compare it with a, e, i, o, u and é. Before either handler runs it is Nothing, which VB
    ''' compares as an empty string, so no elision happens.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the trimmed verb entry. "*" selects the eight-row agreement layout in the
    ''' compound tenses; any other value selects the six-row layout.
    ''' </summary>
    Dim derniereL As String

    ''' <summary>
    ''' Writes six lines of pronoun, tab, radical and ending into Conjugaison, then colours the
    ''' ending on every line red. It relies on the radical and premiereL already set by the list or
    ''' Activated handler.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Conjugaison au présent
        ' *************************************************************************

        Dim deb As Integer
        Dim EntreLigne As String
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        ' Index 6 holds the elided pronoun and is used only in place of index 0.
        Dim pro2() As String = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab} 'Les phrases
        ' Every ending is padded to exactly six characters because the colouring loop below
        ' selects a fixed six characters before each line break. A longer ending would be only
        ' partly coloured, and a shorter one would colour the end of the radical.
        terminaisons(0) = "èle   "
        terminaisons(1) = "èles  "
        terminaisons(2) = "èle   "
        terminaisons(3) = "elions"
        terminaisons(4) = "eliez "
        terminaisons(5) = "èlent "


        ' Affectation aux verbes à radical changeant des terminaisons
        pron2 = terminaisons

        ' Conjugaison
        EntreLigne = ""
        For i = 0 To 5 '6 pronoms sont toujours placés au début
            ' Only row 0 can switch to the elided pronoun, so for a verb starting with "a" row 0
            ' reads "que j' " while rows 1 to 5 keep their own pronouns. The test is on the
            ' infinitive's first character exactly as it appears, so every other first letter
            ' keeps "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                EntreLigne = EntreLigne & pro2(6) & vbTab & radical.Text & pron2(i) & vbCrLf
            Else
                EntreLigne = EntreLigne & pro2(i) & vbTab & radical.Text & pron2(i) & vbCrLf
            End If
        Next


        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en rouge du texte des terminaisons
        deb = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf)
            If deb = 0 Then Exit Do
            ' InStr is 1-based and Select is 0-based, so deb - 7 is the start of the six
            ' characters that end just before the line feed. With deb = 18 this selects 0-based
            ' positions 11 to 16, which is exactly "èle   ".
            Conjugaison.Select(deb - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Same construction and colouring as present_Click, but with nine-character endings, so the
    ''' selection width and its offset change together.
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Conjugaison à l'imparfait 
        ' *************************************************************************

        Dim deb As Integer
        Dim EntreLigne As String
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        Dim pro2() As String = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab} 'Les phrases
        ' Endings are padded to nine characters; the colouring below takes the nine characters
        ' just before each line break.
        terminaisons(0) = "elasse   "
        terminaisons(1) = "elasses  "
        terminaisons(2) = "elât     "
        terminaisons(3) = "elassions"
        terminaisons(4) = "elassiez "
        terminaisons(5) = "elassent "

        ' Affectation aux verbes à radical changeant des terminaisons
        pron2 = terminaisons

        ' Conjugaison
        EntreLigne = ""
        For i = 0 To 5 '6 pronoms sont toujours placés au début
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                EntreLigne = EntreLigne & pro2(6) & vbTab & radical.Text & pron2(i) & vbCrLf
            Else
                EntreLigne = EntreLigne & pro2(i) & vbTab & radical.Text & pron2(i) & vbCrLf
            End If
        Next


        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en rouge du texte des terminaisons
        deb = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf)
            If deb = 0 Then Exit Do
            Conjugaison.Select(deb - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Builds a compound tense from an auxiliary plus the participle. Without a trailing "*" it
    ''' writes six lines using the aie/aies auxiliaries. With "*" it writes eight lines, separating
    ''' il/on from elle and ils from elles, and adds agreement endings to the participle. It then
    ''' colours each auxiliary blue.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Conjugaison au passé 
        ' *************************************************************************

        Dim pro1() As String
        Dim pro2() As String
        Dim fin, deb, i As Integer
        Dim EntreLigne As String
        Dim pron1() As String = New String(7) {}
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        ' Eight auxiliaries, one per row of _pro1. Entries 2 and 3, and 6 and 7, repeat because
        ' the masculine and feminine rows differ only in the participle ending.
        Dim prons1() As String = New String(7) {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Dim _pro1() As String = New String(7) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        terminaisons(0) = "aie "
        terminaisons(1) = "aies "
        terminaisons(2) = "ait "
        terminaisons(3) = "ayons "
        terminaisons(4) = "ayez "
        terminaisons(5) = "aient "
        ' Row 0 is elided here because every auxiliary in terminaisons begins with a vowel. The
        ' eight-row _pro1 keeps "que je " because its auxiliaries begin with a consonant.
        Dim _pro2() As String = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab} 'Les phrases


        ' Affectation aux verbes à radical changeant des terminaisons
        pron1 = prons1
        pron2 = terminaisons
        pro1 = _pro1
        pro2 = _pro2

        ' Conjugaison
        EntreLigne = ""
        ' If neither handler has run, derniereL is Nothing, which VB compares as an empty string,
        ' so that case takes the six-row branch.
        If derniereL <> "*" Then
            For i = 0 To 5 '6 pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro2(i) & vbTab & pron2(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2 '3 premiers pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & vbCrLf
            Next
            'Gestion de mangé, mangés, mangée, mangées
            EntreLigne = EntreLigne & pro1(3) & vbTab & pron1(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & "s" & vbCrLf
            Next
            EntreLigne = EntreLigne & pro1(7) & vbTab & pron1(7) & participe.Text & "es" & vbCrLf

        End If

        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en bleu des auxiliaires
        deb = 1
        ' Each search starts one character after the previous match, so repeated auxiliaries such
        ' as the two "sois " entries are found on successive lines rather than twice on the first.
        ' The loop therefore needs the auxiliaries to appear in the text in array order.
        If derniereL <> "*" Then
            For i = 0 To 5
                deb = InStr(deb + 1, Conjugaison.Text, pron2(i))
                fin = pron2(i).Length

                ' InStr returns a 1-based position, hence deb - 1 for the 0-based Select. The
                ' width is the auxiliary's length including its trailing space.
                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                deb = InStr(deb + 1, Conjugaison.Text, pron1(i))
                fin = pron1(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same structure as Passe_Click, with the eusse/fusse auxiliaries in place of aie/sois. The
    ''' same row order, agreement endings and ordered blue search apply.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Conjugaison au plus que Parfait 
        ' *************************************************************************

        Dim pro1() As String
        Dim pro2() As String
        Dim fin, deb, i As Integer
        Dim EntreLigne As String
        Dim pron1() As String = New String(7) {}
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        Dim prons1() As String = New String(7) {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim _pro1() As String = New String(7) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "
        Dim _pro2() As String = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab} 'Les phrases


        ' Affectation aux verbes à radical changeant des terminaisons
        pron1 = prons1
        pron2 = terminaisons
        pro1 = _pro1
        pro2 = _pro2

        ' Conjugaison
        EntreLigne = ""
        If derniereL <> "*" Then
            For i = 0 To 5 '6 pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro2(i) & vbTab & pron2(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2 '3 premiers pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & vbCrLf
            Next
            'Gestion de mangé, mangés, mangée, mangées
            EntreLigne = EntreLigne & pro1(3) & vbTab & pron1(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & "s" & vbCrLf
            Next
            EntreLigne = EntreLigne & pro1(7) & vbTab & pron1(7) & participe.Text & "es" & vbCrLf

        End If

        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en bleu des auxiliaires
        deb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                deb = InStr(deb + 1, Conjugaison.Text, pron2(i))
                fin = pron2(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                deb = InStr(deb + 1, Conjugaison.Text, pron1(i))
                fin = pron1(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same layout as present_Click; endings are padded to nine characters and the last nine
    ''' before each line break are coloured.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Conjugaison au présent du conditionnel
        ' *************************************************************************

        Dim deb As Integer
        Dim EntreLigne As String
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        ' Same seven-entry layout as present_Click but without "que"; index 6 is the elided "j' ",
        ' used only on row 0.
        Dim pro2() As String = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab} 'Les phrases
        terminaisons(0) = "èlerais  "
        terminaisons(1) = "èlerais  "
        terminaisons(2) = "èlerait  "
        terminaisons(3) = "èlerions "
        terminaisons(4) = "èleriez  "
        terminaisons(5) = "èleraient"

        ' Affectation aux verbes à radical changeant des terminaisons
        pron2 = terminaisons

        ' Conjugaison
        EntreLigne = ""
        For i = 0 To 5 '6 pronoms sont toujours placés au début
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                EntreLigne = EntreLigne & pro2(6) & vbTab & radical.Text & pron2(i) & vbCrLf
            Else
                EntreLigne = EntreLigne & pro2(i) & vbTab & radical.Text & pron2(i) & vbCrLf
            End If
        Next


        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en rouge du texte des terminaisons
        deb = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf)
            If deb = 0 Then Exit Do
            Conjugaison.Select(deb - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Conditional past built from the aurais/serais auxiliaries plus the participle. It makes the
    ''' same six-row or eight-row choice on derniereL and uses the same ordered blue search as
    ''' Passe_Click.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Conjugaison au passé 1
        ' *************************************************************************

        Dim pro1() As String
        Dim pro2() As String
        Dim fin, deb, i As Integer
        Dim EntreLigne As String
        Dim pron1() As String = New String(7) {}
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        Dim prons1() As String = New String(7) {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim _pro1() As String = New String(7) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        terminaisons(0) = "aurais "
        terminaisons(1) = "aurais "
        terminaisons(2) = "aurait "
        terminaisons(3) = "aurions "
        terminaisons(4) = "auriez "
        terminaisons(5) = "auraient "
        ' Row 0 is "j' " because every aurais auxiliary starts with a vowel.
        Dim _pro2() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab} 'Les phrases


        ' Affectation aux verbes à radical changeant des terminaisons
        pron1 = prons1
        pron2 = terminaisons
        pro1 = _pro1
        pro2 = _pro2

        ' Conjugaison
        EntreLigne = ""
        If derniereL <> "*" Then
            For i = 0 To 5 '6 pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro2(i) & vbTab & pron2(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2 '3 premiers pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & vbCrLf
            Next
            'Gestion de mangé, mangés, mangée, mangées
            EntreLigne = EntreLigne & pro1(3) & vbTab & pron1(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & "s" & vbCrLf
            Next
            EntreLigne = EntreLigne & pro1(7) & vbTab & pron1(7) & participe.Text & "es" & vbCrLf

        End If

        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en bleu des auxiliaires
        deb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                deb = InStr(deb + 1, Conjugaison.Text, pron2(i))
                fin = pron2(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                deb = InStr(deb + 1, Conjugaison.Text, pron1(i))
                fin = pron1(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same eusse/fusse auxiliaries as PlusParfait_Click, but with the pronouns without
    ''' "que" from PasseC1_Click.
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Conjugaison au passé 2
        ' *************************************************************************

        Dim pro1() As String
        Dim pro2() As String
        Dim fin, deb, i As Integer
        Dim EntreLigne As String
        Dim pron1() As String = New String(7) {}
        Dim pron2() As String = New String(5) {}
        Dim terminaisons() As String = New String(5) {}
        Dim prons1() As String = New String(7) {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim _pro1() As String = New String(7) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "
        Dim _pro2() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab} 'Les phrases


        ' Affectation aux verbes à radical changeant des terminaisons
        pron1 = prons1
        pron2 = terminaisons
        pro1 = _pro1
        pro2 = _pro2

        ' Conjugaison
        EntreLigne = ""
        If derniereL <> "*" Then
            For i = 0 To 5 '6 pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro2(i) & vbTab & pron2(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2 '3 premiers pronoms sont toujours placés au début
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & vbCrLf
            Next
            'Gestion de mangé, mangés, mangée, mangées
            EntreLigne = EntreLigne & pro1(3) & vbTab & pron1(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                EntreLigne = EntreLigne & pro1(i) & vbTab & pron1(i) & participe.Text & "s" & vbCrLf
            Next
            EntreLigne = EntreLigne & pro1(7) & vbTab & pron1(7) & participe.Text & "es" & vbCrLf

        End If

        ' Affichage de la conjugaison 
        Conjugaison.Text = EntreLigne

        ' mise en bleu des auxiliaires
        deb = 1
        If derniereL <> "*" Then
            For i = 0 To 5
                deb = InStr(deb + 1, Conjugaison.Text, pron2(i))
                fin = pron2(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                ' The search runs over pron1 in order, so the two "fût " entries for il, on and
                ' elle are matched on two successive lines.
                deb = InStr(deb + 1, Conjugaison.Text, pron1(i))
                fin = pron1(i).Length

                Conjugaison.Select(deb - 1, fin)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs when a verb is picked. It derives everything the tense buttons read (infinitive,
    ''' radical, participle and both fields) and stores the trimmed entry in AconjuguerG1 so the
    ''' Activated handler can rebuild the same values. After the "*" is removed, the entry needs at
    ''' least four characters for the radical Substring to succeed.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim verbeNettoye As String
        Dim charsToTrim() As Char = {" "c} 'Permet de couper les espaces en début ou en fin
        Dim AfficheInfinitif As String
        AfficheInfinitif = Verbes.SelectedItem.ToString
        ' Only spaces are trimmed, so a "*" marker stays at the end for the next test.
        verbeNettoye = AfficheInfinitif.Trim(charsToTrim)
        ' récupération de la valeur de la liste : le verbe en cours à conjuguer
        AconjuguerG1 = verbeNettoye
        ' Takes the final character, such as "*" from "geler*" or "r" from "geler".
        derniereL = verbeNettoye.Substring(Len(verbeNettoye) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = verbeNettoye.Substring(0, Len(verbeNettoye) - 1)
        Else
            infinitif.Text = verbeNettoye
        End If
        ' Removing the last four characters leaves "g" for "geler"; the simple tenses then add
        ' endings such as "èle" or "elions" to it.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' Gives "gelé" for "geler"; the compound tenses use it unchanged or add e, s or es.
        participe.Text = radical.Text & "elé"

        ' First character of the infinitive without the marker, which the simple tenses use to
        ' choose the elided pronoun.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active and repeats the list handler's derivation from
    ''' AconjuguerG1. The displayed infinitive, radical and participle then follow whatever verb
    ''' that value currently holds, while the table already in Conjugaison is left as it was.
    ''' </summary>
    Private Sub PremierGroupeElerExceptionsS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Voir aussi dans form1 IndexChanged
        derniereL = AconjuguerG1.Substring(Len(AconjuguerG1) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = AconjuguerG1.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = AconjuguerG1
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "elé"

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the PremierGroupeElerExceptions form through My.Forms, then the next line closes
        ' this form.
        My.Forms.PremierGroupeElerExceptions.Close()
        Close()
    End Sub
End Class
