''' <summary>
''' Displays the conjugation of a first-group (-er) French verb in a rich text box, one tense per
''' button. The Activated handler reads the verb from AconjuguerG1 and strips a trailing "*" flag.
''' It then derives the shared fields (stem, accented stems, the peser flag, first and last letters)
''' and fills the infinitive, stem and participle boxes. Each simple-tense handler rebuilds its
''' table from those fields and colours the endings red. Each compound-tense handler pairs an
''' auxiliary with the participle and colours the auxiliary blue. The fields are set only by
''' Activated, so every button depends on it having run first.
''' </summary>
Public Class PremierGroupeN
    ''' <summary>
    ''' Set only in Activated. When True, radi1 is overwritten with radi2, and the future tense also
    ''' switches to the accented stem.
    ''' </summary>
    Dim peser As Boolean 'verbe se terminant par er mais tombant dans la catégorie:radical se termine par e (lever)
    ''' <summary>
    ''' radi1 is the stem with a grave accent, used for the stem-stressed persons (je, tu, il, ils,
    ''' imperative singular). radi2 is the accented stem for a penultimate e. premiereL decides
    ''' elision, and derniereL holds either the "*" flag or the infinitive's final letter.
    ''' </summary>
    Dim radi1, radi2, premiereL, derniereL As String 'lettres du verbes
    ''' <summary>
    ''' Trailing tabs bring every pronoun to the same tab stop so the verb forms line up. Index 6 is
    ''' the elided form that replaces index 0 when the verb starts with a vowel or é. The
    ''' compound-tense handlers declare a local pronom that hides this field.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                           "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim taf As String
        ' Every ending is padded to three characters so the red highlight below can select a fixed
        ' width. The padding spaces are coloured too.
        Dim egalz() As String = New String() {"e  ", "es ", "e  ", "ons", "ez ", "ent"}
        taf = ""
        i = 0
        Do
            ' Only the first person singular is elided. For aimer, the first row becomes "j' "
            ' followed by the stem.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                taf = taf & pronom(6) & vbTab & radi1 & egalz(i) & vbCrLf
            Else
                ' The first three rows (je, tu, il) use radi1, so lever gives lève, lèves, lève.
                taf = taf & pronom(i) & vbTab & radi1 & egalz(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 2
        ' The nous and vous rows keep the plain stem from the text box (levons, levez), while ils
        ' (i = 5) takes radi1 again (lèvent).
        i = 3
        Do
            If i = 5 Then
                taf = taf & pronom(i) & vbTab & radi1 & egalz(i) & vbCrLf
            Else
                taf = taf & pronom(i) & vbTab & radical.Text & egalz(i) & vbCrLf
            End If

            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = taf

        i = 1

        'remplacer le \n uniquement sur les terminaisons 
        Do
            ' InStr is 1-based, so the line feed it finds sits at zero-based index i-1, and
            ' Select(i - 4, 3) covers the three characters just before it. This relies on the rich
            ' text box holding each line break as a single line-feed character.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            ' InStr returns 0 once no line feed remains after position i+1, which ends the loop
            ' after the last row.
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim i As Integer
        Dim taf As String
        ' Padded to five characters, the length of "aient", to match Select(i - 6, 5) below.
        Dim egalz() As String = New String() {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        taf = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then

                ' The imperfect uses the unaccented stem for every person, so lever gives levais
                ' and levions.
                taf = taf & pronom(6) & vbTab & radical.Text & egalz(i) & vbCrLf
            Else

                taf = taf & pronom(i) & vbTab & radical.Text & egalz(i) & vbCrLf
            End If

            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = taf

        i = 1

        Do
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        Dim i As Integer
        Dim taf As String
        ' These endings include the "er" of the infinitive, so stem plus ending rebuilds the whole
        ' future form (lev + erai). The red highlight therefore covers "erai ".
        Dim egalz() As String = New String() {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        taf = ""
        i = 0
        Do

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then

                ' When peser is set, every person takes the è stem (lèverai, lèverons). Otherwise
                ' the plain stem is used, so céder gives céderai even though radi1 holds cèd.
                If peser Then
                    taf = taf & pronom(6) & vbTab & radi1 & egalz(i) & vbCrLf
                Else
                    taf = taf & pronom(6) & vbTab & radical.Text & egalz(i) & vbCrLf
                End If
            Else
                If peser Then
                    taf = taf & pronom(i) & vbTab & radi1 & egalz(i) & vbCrLf
                Else
                    taf = taf & pronom(i) & vbTab & radical.Text & egalz(i) & vbCrLf
                End If
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = taf

        i = 1
        Do
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        Dim i As Integer
        Dim taf As String
        ' Three rows without pronouns, for tu, nous and vous.
        Dim egalz() As String = New String() {"e  ", "ons", "ez "}
        taf = ""
        i = 0
        Do

            ' Only the singular takes radi1 (lève); nous and vous keep the plain stem (levons,
            ' levez).
            If i = 0 Then
                taf = taf & radi1 & egalz(i) & vbCrLf
            Else
                taf = taf & radical.Text & egalz(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 2

        Conjugaison.Text = taf
        i = 1

        Do
            ' Same line-feed scan as the present tense, with the three-character width matching
            ' these endings.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop


    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        Dim i As Integer
        Dim taf As String
        ' Padded to five characters to match "èrent". As in the imperfect, the plain stem serves
        ' all persons (levai, levèrent).
        Dim egalz() As String = New String() {"ai   ", "as   ", "a    ", "âmes ", "âtes ", "èrent"}
        taf = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                taf = taf & pronom(6) & vbTab & radical.Text & egalz(i) & vbCrLf
            Else
                taf = taf & pronom(i) & vbTab & radical.Text & egalz(i) & vbCrLf
            End If

            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = taf

        i = 1
        Do
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' egalz holds être forms, one per row of pres. pres splits il/on from elle and ils from
        ' elles so the participle can agree in each row. egale holds the six avoir forms for the
        ' local pronom rows.
        Dim egalz() As String = New String() {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        Dim pres() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim egale() As String = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field. Its first entry is the elided "j' " because ai begins
        ' with a vowel.
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, place, lgchaine, posinit As Integer
        Dim taff As String

        taff = ""
        'ajout des terminaisons sur la ligne

        If derniereL <> "*" Then
            ' A verb without the "*" flag takes avoir with an invariable participle. A flagged
            ' verb takes être and the eight agreeing rows below.
            For i = 0 To 5
                taff = taff & pronom(i) & vbTab & egale(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & vbCrLf
            Next i
            ' The elle row adds "e", the nous, vous and ils rows add "s", and the elles row adds
            ' "es". So levé becomes levée, levés, levées.
            taff = taff & pres(3) & vbTab & egalz(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & "s" & vbCrLf
            Next i
            taff = taff & pres(7) & vbTab & egalz(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = taff
        place = 1

        If derniereL <> "*" Then

            For i = 0 To 5
                ' Each auxiliary is searched from just after the previous hit, so repeated forms
                ' land on successive rows. With être, the first "est " is found on the il row, and
                ' the search for the second starts past it and reaches the elle row. Subtracting
                ' one converts InStr's 1-based result into the 0-based start Select expects.
                place = InStr(place + 1, Conjugaison.Text, egale(i))
                lgchaine = egale(i).Length
                posinit = place - 1 'le début de la chaine dans le rtb 

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        Else
            For i = 0 To 7
                place = InStr(place + 1, Conjugaison.Text, egalz(i))
                lgchaine = egalz(i).Length
                posinit = place - 1

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        End If


    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' The layout is identical to the passé composé, with imperfect auxiliaries.
        Dim egalz() As String = New String() {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' Here the être rows also begin with "j' " because étais starts with a vowel.
        Dim pres() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim egale() As String = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, place, lgchaine, posinit As Integer
        Dim taff As String

        taff = ""
        'ajout des terminaisons sur la ligne

        If derniereL <> "*" Then
            For i = 0 To 5
                taff = taff & pronom(i) & vbTab & egale(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & vbCrLf
            Next i
            taff = taff & pres(3) & vbTab & egalz(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & "s" & vbCrLf
            Next i
            taff = taff & pres(7) & vbTab & egalz(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = taff
        place = 1

        If derniereL <> "*" Then

            For i = 0 To 5
                place = InStr(place + 1, Conjugaison.Text, egale(i))
                lgchaine = egale(i).Length
                posinit = place - 1 'le début de la chaine dans le rtb 

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        Else
            For i = 0 To 7
                place = InStr(place + 1, Conjugaison.Text, egalz(i))
                lgchaine = egalz(i).Length
                posinit = place - 1

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        End If
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The être rows keep "je" because fus starts with a consonant, while the avoir rows use
        ' "j' " before eus.
        Dim egalz() As String = New String() {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim pres() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim egale() As String = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, place, lgchaine, posinit As Integer
        Dim taff As String

        taff = ""
        'ajout des terminaisons sur la ligne

        If derniereL <> "*" Then
            For i = 0 To 5
                taff = taff & pronom(i) & vbTab & egale(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & vbCrLf
            Next i
            taff = taff & pres(3) & vbTab & egalz(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & "s" & vbCrLf
            Next i
            taff = taff & pres(7) & vbTab & egalz(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = taff
        place = 1

        If derniereL <> "*" Then

            For i = 0 To 5
                place = InStr(place + 1, Conjugaison.Text, egale(i))
                lgchaine = egale(i).Length
                posinit = place - 1 'le début de la chaine dans le rtb 

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        Else
            For i = 0 To 7
                place = InStr(place + 1, Conjugaison.Text, egalz(i))
                lgchaine = egalz(i).Length
                posinit = place - 1

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        End If
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Only these arrays differ from the other three compound tenses. Any change to the
        ' row-building or highlighting logic has to be repeated in all four handlers.
        Dim egalz() As String = New String() {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim pres() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim egale() As String = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, place, lgchaine, posinit As Integer
        Dim taff As String

        taff = ""
        'ajout des terminaisons sur la ligne

        If derniereL <> "*" Then
            For i = 0 To 5
                taff = taff & pronom(i) & vbTab & egale(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & vbCrLf
            Next i
            taff = taff & pres(3) & vbTab & egalz(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                taff = taff & pres(i) & vbTab & egalz(i) & participe.Text & "s" & vbCrLf
            Next i
            taff = taff & pres(7) & vbTab & egalz(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = taff
        place = 1

        If derniereL <> "*" Then

            For i = 0 To 5
                place = InStr(place + 1, Conjugaison.Text, egale(i))
                lgchaine = egale(i).Length
                posinit = place - 1 'le début de la chaine dans le rtb 

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        Else
            For i = 0 To 7
                place = InStr(place + 1, Conjugaison.Text, egalz(i))
                lgchaine = egalz(i).Length
                posinit = place - 1

                Conjugaison.Select(posinit, lgchaine)
                Conjugaison.SelectionColor = Color.Blue
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Runs every time the form becomes active, including when focus returns from the subjunctive
    ''' form. Each run recomputes all the shared fields from AconjuguerG1.
    ''' </summary>
    Private Sub PremierGroupeN_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Dim taff As String = AconjuguerG1

        ' When present, the last character is the "*" flag, and it stays in derniereL to switch
        ' the compound tenses to être. An empty AconjuguerG1 makes this Substring throw.
        derniereL = taff.Substring(Len(taff) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = taff.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = taff
        End If

        ' Dropping the last two letters gives the stem (lever → lev), and the participle is the
        ' stem plus é (levé). An infinitive shorter than two characters makes this Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)

        ' An é two places from the end of the stem becomes è in radi1 (céd → cèd). So does an é
        ' three places from the end when the stem does not end in i (célébr → célèbr).
        Dim place As Integer = radical.Text.LastIndexOf("é")
        Dim derniereLR As String = radical.Text.Substring(radical.Text.Length - 1)
        If place >= 0 And ((place = radical.Text.Length - 2) Or (place = radical.Text.Length - 3 And derniereLR <> "i")) Then
            ' radical se terminant par "é"
            radi1 = radical.Text.Substring(0, place) & "è" & radical.Text.Substring(place + 1)
        Else
            radi1 = radical.Text
        End If

        ' LastIndexOf finds only the last e, and only a penultimate one qualifies (lev → lèv,
        ' achet → achèt). Such an e sets peser.
        place = radical.Text.LastIndexOf("e")
        ' radical se terminant par "e"
        If place = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, place) & "è" & radical.Text.Substring(place + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If

        ' peser takes priority: radi1 is replaced by radi2, so the present and the future then
        ' share the è stem.
        If peser Then
            radi1 = radi2
        End If

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of PremierGroupeNS while this form stays open.
        PremierGroupeNS.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first so it does not remain open after this one closes.
        PremierGroupeNS.Close()
        Me.Close()
    End Sub

End Class
