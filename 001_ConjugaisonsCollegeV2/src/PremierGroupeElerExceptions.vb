''' <summary>
''' Builds French conjugation tables for the verb picked in the Verbes list and writes each one into
''' the rich text box Conjugaison, colouring the endings or auxiliaries. Picking a verb, or
''' reactivating the form, stores the entry in AconjuguerG1 and derives the infinitive, the stem
''' (radical), the participle and the fields premiereL and derniereL. Every tense button reads that
''' derived state, so a verb must be selected, or the form activated with AconjuguerG1 set, before
''' any tense is shown. Simple tenses append padded endings to the stem and colour them red.
''' Compound tenses put the avoir or être auxiliary before the participle and colour the auxiliary
''' blue.
''' </summary>
Public Class PremierGroupeElerExceptions

    ''' <summary>
    ''' First character of the infinitive. Only the person at index 0 checks it: a lowercase a, e,
    ''' i, o, u or é swaps "je" for the elided form.
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Last character of the trimmed list entry. When it is "*", the compound tenses use être with
    ''' agreement endings; any other character gives avoir.
    ''' </summary>
    Private derniereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons in order, and index 6 is the elided "j'" used only in
    ''' place of index 0. The number of tabs depends on the pronoun's length, which pushes the
    ''' conjugated forms toward a common column.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim terminaisons(5), modele As String
        Dim z As Integer

        'terminaisons du présent de l'indicatif
        terminaisons(0) = "èle  "
        terminaisons(1) = "èles "
        terminaisons(2) = "èle  "
        terminaisons(3) = "elons"
        terminaisons(4) = "elez "
        terminaisons(5) = "èlent"

        modele = ""

        ' Each line is pronoun, tab, stem and ending, followed by vbCrLf. Because the last line
        ' also ends with a break, the colouring loop finds one line feed per row.
        For z = 0 To 5

            ' Or and And here do not short-circuit, so the whole test runs on every pass, but only
            ' z = 0 can take this branch. For example, an infinitive starting with "é" gives "j'"
            ' on the first row and the plain pronouns on all the others.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And z = 0 Then
                modele = modele & pronom(6) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            Else
                modele = modele & pronom(z) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            End If
        Next z


        Conjugaison.Text = modele

        'mise en rouge des terminaisons
        z = 1
        Do While z <> 0
            z = InStr(z + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If z = 0 Then
                Exit Do
            End If
            ' InStr is 1-based and Select is 0-based. If a line feed is found at 20, Select(14, 5)
            ' covers 1-based positions 15 to 19, the five characters just before it. Those are
            ' exactly the padded ending, provided each ending stays five characters long.
            Conjugaison.Select(z - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim terminaisons(5), modele As String
        Dim z As Integer

        'terminaisons de l'imparfait de l'indicatif
        terminaisons(0) = "elais  "
        terminaisons(1) = "elais  "
        terminaisons(2) = "elait  "
        terminaisons(3) = "elions "
        terminaisons(4) = "eliez  "
        terminaisons(5) = "elaient"

        modele = ""

        For z = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And z = 0 Then
                modele = modele & pronom(6) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            Else
                modele = modele & pronom(z) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            End If
        Next z


        Conjugaison.Text = modele

        'mise en rouge des terminaisons
        z = 1
        Do While z <> 0
            z = InStr(z + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If z = 0 Then
                Exit Do
            End If
            ' This is the same arithmetic as in the present, widened for seven characters. A line
            ' feed at 30 selects 1-based positions 23 to 29.
            Conjugaison.Select(z - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim terminaisons(5), modele As String
        Dim z As Integer

        'terminaisons du futur de l'indicatif
        terminaisons(0) = "èlerai "
        terminaisons(1) = "èleras "
        terminaisons(2) = "èlera  "
        terminaisons(3) = "èlerons"
        terminaisons(4) = "èlerez "
        terminaisons(5) = "èleront"

        modele = ""

        For z = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And z = 0 Then
                modele = modele & pronom(6) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            Else
                modele = modele & pronom(z) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            End If
        Next z


        Conjugaison.Text = modele

        'mise en rouge des terminaisons
        z = 1
        Do While z <> 0
            z = InStr(z + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If z = 0 Then
                Exit Do
            End If
            Conjugaison.Select(z - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim terminaisons(2), modele As String
        Dim z As Integer

        'terminaisons de l'impératif présent
        terminaisons(0) = "èle  "
        terminaisons(1) = "elons"
        terminaisons(2) = "elez "

        modele = ""

        For z = 0 To 2
            modele = modele & radical.Text & terminaisons(z) & vbCrLf
        Next z


        Conjugaison.Text = modele

        'mise en rouge des terminaisons
        z = 1
        Do While z <> 0
            z = InStr(z + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If z = 0 Then
                Exit Do
            End If
            ' There is no pronoun prefix here, but the width only depends on the characters before
            ' each line feed, so the same five-character selection still applies.
            Conjugaison.Select(z - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim terminaisons(5), modele As String
        Dim z As Integer

        'terminaisons
        terminaisons(0) = "elai   "
        terminaisons(1) = "elas   "
        terminaisons(2) = "ela    "
        terminaisons(3) = "elâmes "
        terminaisons(4) = "elâtes "
        terminaisons(5) = "elèrent"

        modele = ""

        For z = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And z = 0 Then
                modele = modele & pronom(6) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            Else
                modele = modele & pronom(z) & vbTab & radical.Text & terminaisons(z) & vbCrLf
            End If
        Next z

        Conjugaison.Text = modele

        'mise en rouge des terminaisons
        z = 1
        Do While z <> 0
            z = InStr(z + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If z = 0 Then
                Exit Do
            End If
            Conjugaison.Select(z - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        ' The local pronom hides the field of the same name. Its index 0 is always "j'", because
        ' every avoir form used here begins with a vowel.
        Dim terminaisonsEtre(), terminaisonsAvoir(), modele, pronomEtre(), pronom() As String
        Dim z, x, y As Integer

        'terminaisons
        terminaisonsEtre = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}

        pronomEtre = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        terminaisonsAvoir = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}

        pronom = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        modele = ""

        If derniereL <> "*" Then

            ' In the avoir branch each line is pronoun, tab, auxiliary (with its trailing space)
            ' and the unchanged participle.
            For z = 0 To 5

                modele = modele & pronom(z) & vbTab & terminaisonsAvoir(z) & participe.Text & vbCrLf
            Next z

        Else

            'Debut passif
            For z = 0 To 2

                modele = modele & pronomEtre(z) & vbTab & terminaisonsEtre(z) & participe.Text & vbCrLf
            Next z
            ' Row 3 is elle, so the participle gets a feminine "e". For example, "gelé" becomes
            ' "gelée".
            modele = modele & pronomEtre(3) & vbTab & (terminaisonsEtre(3) & participe.Text & "e" & vbCrLf)
            ' Rows 4 to 6 (nous, vous, ils) take "s", and row 7 (elles) below takes "es".
            For z = 4 To 6

                modele = modele & pronomEtre(z) & vbTab & (terminaisonsEtre(z) & participe.Text & "s" & vbCrLf)
            Next z
            modele = modele & pronomEtre(7) & vbTab & terminaisonsEtre(7) & participe.Text & "es" & vbCrLf

            'Fin passif

        End If

        Conjugaison.Text = modele

        z = 1
        'mise en couleur des terminaisons
        If derniereL <> "*" Then
            For x = 0 To 5
                z = InStr(z + 1, Conjugaison.Text, terminaisonsAvoir(x), CompareMethod.Binary)
                y = terminaisonsAvoir(x).Length

                ' z - 1 turns InStr's 1-based position into Select's 0-based start. The length
                ' includes the trailing space.
                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        Else
            For x = 0 To 7
                z = InStr(z + 1, Conjugaison.Text, terminaisonsEtre(x), CompareMethod.Binary)
                y = terminaisonsEtre(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        End If

    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim terminaisonsEtre(), terminaisonsAvoir(), modele, pronomEtre(), pronom() As String
        Dim z, x, y As Integer

        'terminaisons
        terminaisonsEtre = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}

        ' Index 0 is "j'" in both pronoun arrays here, because "étais" also begins with a vowel.
        pronomEtre = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        terminaisonsAvoir = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}

        pronom = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        modele = ""

        If derniereL <> "*" Then

            For z = 0 To 5

                modele = modele & pronom(z) & vbTab & terminaisonsAvoir(z) & participe.Text & vbCrLf
            Next z

        Else

            'Debut passif
            For z = 0 To 2

                modele = modele & pronomEtre(z) & vbTab & terminaisonsEtre(z) & participe.Text & vbCrLf
            Next z
            modele = modele & pronomEtre(3) & vbTab & (terminaisonsEtre(3) & participe.Text & "e" & vbCrLf)
            For z = 4 To 6

                modele = modele & pronomEtre(z) & vbTab & (terminaisonsEtre(z) & participe.Text & "s" & vbCrLf)
            Next z
            modele = modele & pronomEtre(7) & vbTab & terminaisonsEtre(7) & participe.Text & "es" & vbCrLf

            'Fin passif

        End If

        Conjugaison.Text = modele

        z = 1
        'mise en couleur des terminaisons
        If derniereL <> "*" Then
            ' z still holds its starting value of 1 on entry, so the first search begins at
            ' position 2 of the text.
            For x = 0 To 5
                z = InStr(z + 1, Conjugaison.Text, terminaisonsAvoir(x), CompareMethod.Binary)
                y = terminaisonsAvoir(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        Else
            For x = 0 To 7
                z = InStr(z + 1, Conjugaison.Text, terminaisonsEtre(x), CompareMethod.Binary)
                y = terminaisonsEtre(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        End If


    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        Dim terminaisonsEtre(), terminaisonsAvoir(), modele, pronomEtre(), pronom() As String
        Dim z, x, y As Integer

        'terminaisons
        terminaisonsEtre = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}

        ' Index 0 is "je" here, because "fus" begins with a consonant, while the avoir rows use
        ' "j'" before "eus".
        pronomEtre = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        terminaisonsAvoir = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}

        pronom = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        modele = ""

        If derniereL <> "*" Then

            For z = 0 To 5

                modele = modele & pronom(z) & vbTab & terminaisonsAvoir(z) & participe.Text & vbCrLf
            Next z

        Else

            'Debut passif
            For z = 0 To 2

                modele = modele & pronomEtre(z) & vbTab & terminaisonsEtre(z) & participe.Text & vbCrLf
            Next z
            modele = modele & pronomEtre(3) & vbTab & (terminaisonsEtre(3) & participe.Text & "e" & vbCrLf)
            For z = 4 To 6

                modele = modele & pronomEtre(z) & vbTab & (terminaisonsEtre(z) & participe.Text & "s" & vbCrLf)
            Next z
            modele = modele & pronomEtre(7) & vbTab & terminaisonsEtre(7) & participe.Text & "es" & vbCrLf

            'Fin passif

        End If

        Conjugaison.Text = modele

        z = 1
        'mise en couleur des terminaisons
        If derniereL <> "*" Then
            ' This is the same sequential blue colouring as in the other compound tenses. The
            ' duplicated "eus " forms in rows 0 and 1 are matched in order.
            For x = 0 To 5
                z = InStr(z + 1, Conjugaison.Text, terminaisonsAvoir(x), CompareMethod.Binary)
                y = terminaisonsAvoir(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        Else
            For x = 0 To 7
                z = InStr(z + 1, Conjugaison.Text, terminaisonsEtre(x), CompareMethod.Binary)
                y = terminaisonsEtre(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        End If

    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        Dim terminaisonsEtre(), terminaisonsAvoir(), modele, pronomEtre(), pronom() As String
        Dim z, x, y As Integer

        'terminaisons
        terminaisonsEtre = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}

        ' Index 0 is "je" because "serai" begins with a consonant.
        pronomEtre = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        terminaisonsAvoir = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}

        pronom = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        modele = ""

        If derniereL <> "*" Then

            For z = 0 To 5

                modele = modele & pronom(z) & vbTab & terminaisonsAvoir(z) & participe.Text & vbCrLf
            Next z

        Else

            'Debut passif
            For z = 0 To 2

                modele = modele & pronomEtre(z) & vbTab & terminaisonsEtre(z) & participe.Text & vbCrLf
            Next z
            modele = modele & pronomEtre(3) & vbTab & (terminaisonsEtre(3) & participe.Text & "e" & vbCrLf)
            For z = 4 To 6

                modele = modele & pronomEtre(z) & vbTab & (terminaisonsEtre(z) & participe.Text & "s" & vbCrLf)
            Next z
            modele = modele & pronomEtre(7) & vbTab & terminaisonsEtre(7) & participe.Text & "es" & vbCrLf

            'Fin passif

        End If

        Conjugaison.Text = modele

        z = 1
        'mise en couleur des terminaisons
        If derniereL <> "*" Then
            ' Each auxiliary in turn is searched for after the previous match, and its full length
            ' including the space is coloured blue.
            For x = 0 To 5
                z = InStr(z + 1, Conjugaison.Text, terminaisonsAvoir(x), CompareMethod.Binary)
                y = terminaisonsAvoir(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        Else
            For x = 0 To 7
                z = InStr(z + 1, Conjugaison.Text, terminaisonsEtre(x), CompareMethod.Binary)
                y = terminaisonsEtre(x).Length

                Conjugaison.Select(z - 1, y)
                Conjugaison.SelectionColor = Color.Blue
            Next x
        End If

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim AconjuguerG, VERBE As String
        ' Only spaces are trimmed from the selected entry. Tabs or other whitespace in the list
        ' item would remain part of the verb.
        VERBE = Verbes.SelectedItem.ToString
        AconjuguerG = VERBE.Trim(CType(" ", Char))
        ' The trimmed entry is kept in AconjuguerG1 so that the Activated handler can rebuild the
        ' same state later.
        AconjuguerG1 = AconjuguerG
        ' An empty entry makes Substring throw here, because the start index becomes -1.
        derniereL = AconjuguerG.Substring(Len(AconjuguerG) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = AconjuguerG.Substring(0, Len(AconjuguerG) - 1)
        Else
            infinitif.Text = AconjuguerG
        End If
        ' The stem drops the last four characters of the infinitive. For example, "geler*" gives
        ' derniereL "*", infinitif "geler", radical "g" and participe "gelé". An infinitive
        ' shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle rebuilds the "el" removed with the stem, so the compound tenses print
        ' forms such as "gelé" without any per-verb table.
        participe.Text = radical.Text & "elé"
        premiereL = infinitif.Text.Substring(0, 1)


    End Sub
    ''' <summary>
    ''' This repeats the derivation from the stored AconjuguerG1 each time the form is activated, so
    ''' the fields always reflect the last stored entry even if something else reset the text boxes.
    ''' </summary>
    Private Sub PremierGroupeElerExceptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim AconjuguerG As String
        AconjuguerG = AconjuguerG1
        derniereL = AconjuguerG.Substring(Len(AconjuguerG) - 1, 1)
        If derniereL = "*" Then
            ' Len(AconjuguerG1) equals Len(AconjuguerG) here, since both hold the same string just
            ' assigned.
            infinitif.Text = AconjuguerG.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = AconjuguerG
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "elé"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Calls Show on PremierGroupeElerExceptionsS. This handler reads or changes none of this
        ' form's fields.
        PremierGroupeElerExceptionsS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' PremierGroupeElerExceptionsS is closed before this form closes itself.
        PremierGroupeElerExceptionsS.Close()
        Me.Close()
    End Sub

End Class
