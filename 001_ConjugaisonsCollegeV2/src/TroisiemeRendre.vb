''' <summary>
''' Shows the conjugation of a French verb of the rendre type in several tenses, in the Conjugaison
''' rich text box, with endings colored red and auxiliaries colored blue. Selecting a verb in
''' Verbes, or activating the form with the value in Aconjuguer, parses the entry into the shared
''' fields and the infinitif, radical and participe boxes. Each tense button then rebuilds the whole
''' text and recolors it. The tense buttons read those parsed values, so the parse must run before
''' any of them. A trailing "*" on an entry makes the compound tenses use être instead of avoir;
''' BtnSubjonctif opens TroisiemeRendreS and Button1 closes both forms.
''' </summary>
Public Class TroisiemeRendre

    ''' <summary>
    ''' premiereL holds the first letter of the infinitive and decides whether person 0 uses the
    ''' elided pronoun; derniereL holds the last character of the raw entry, and "*" switches
    ''' compound tenses to être. Only the verb-selection and Activated handlers set them.
    ''' </summary>
    Dim premiereL, derniereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons and index 6 is the elided "j' ", used in place of index 0
    ''' for vowel-initial verbs; the tabs keep the verb column aligned.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim DebutLigne, Mot, Fin() As String
        ' Every ending is padded to exactly three characters, so each line ends in a
        ' three-character block just before its line break; the coloring loop below depends on
        ' that fixed width.
        Fin = New String() {"s" & Space(2), "s" & Space(2), Space(3), "ons", "ez" & Space(1), "ent"}

        Mot = ""
        For i = 0 To 5
            ' Only person 0 elides, and only for these six lowercase letters; for example
            ' "entendre" gives premiereL "e", so the first line starts with "j' ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' Mot accumulates the text, and each pass appends one complete line to it,
                ' including a final line break on the last person.
                DebutLigne = Mot & pronom(6) & vbTab & radical.Text & Fin(i) & vbNewLine
            Else : DebutLigne = Mot & pronom(i) & vbTab & radical.Text & Fin(i) & vbNewLine
            End If
            Mot = DebutLigne
        Next i
        Conjugaison.Text = Mot

        Dim posD As Integer
        posD = 1

        ' An Integer in a While test is true while nonzero, so the loop runs until InStr reports
        ' no further line feed.
        Do While (posD)
            ' Starting one past the previous match skips the line feed just found, and InStr
            ' positions are 1-based, so the first search starts at the second character.
            posD = InStr(posD + 1, Conjugaison.Text, vbLf)
            If posD = 0 Then Exit Do
            ' The line feed sits at zero-based index posD - 1, so this selects the three
            ' characters just before it, which is the padded ending; with a line feed at posD = 20
            ' it selects indexes 16 to 18.
            Conjugaison.Select((posD - 4), 3)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim DebutLigne, Mot, Fin() As String
        ' Imparfait endings are padded to five characters, the width of "aient", so the coloring
        ' below steps back six and selects five.
        Fin = New String() {"ais" & Space(2), "ais" & Space(2), "ait" & Space(2), "ions" & Space(1), "iez" & Space(2), "aient"}

        Mot = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                DebutLigne = Mot & pronom(6) & vbTab & radical.Text & Fin(i) & vbNewLine
            Else : DebutLigne = Mot & pronom(i) & vbTab & radical.Text & Fin(i) & vbNewLine
            End If
            Mot = DebutLigne
        Next i
        Conjugaison.Text = Mot

        Dim posD As Integer
        posD = 1
        Do While (posD)
            posD = InStr(posD + 1, Conjugaison.Text, vbLf)
            If posD = 0 Then Exit Do
            ' Selects the five characters ending just before the line feed, which is the whole
            ' padded imparfait ending.
            Conjugaison.Select((posD - 6), 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim DebutLigne, Mot, Fin() As String
        ' Futur endings are added to the radical and padded to four characters; for example "rend"
        ' plus "rai" gives "rendrai". The coloring therefore steps back five and selects four.
        Fin = New String() {"rai" & Space(1), "ras" & Space(1), "ra" & Space(2), "rons", "rez" & Space(1), "ront"}

        Mot = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                DebutLigne = Mot & pronom(6) & vbTab & radical.Text & Fin(i) & vbNewLine
            Else : DebutLigne = Mot & pronom(i) & vbTab & radical.Text & Fin(i) & vbNewLine
            End If
            Mot = DebutLigne
        Next i
        Conjugaison.Text = Mot

        Dim posD As Integer
        posD = 1
        Do While (posD)
            posD = InStr(posD + 1, Conjugaison.Text, vbLf)
            If posD = 0 Then Exit Do
            Conjugaison.Select((posD - 5), 4)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim DebutLigne, Mot, Fin() As String
        ' The imperative has three persons and no pronouns; its endings use the same
        ' three-character width as the present, so the same offsets apply.
        Fin = New String() {"s" & Space(2), "ons", "ez" & Space(1)}

        Mot = ""
        ' No vowel check is made here, because no pronoun is written.
        For i = 0 To 2
            DebutLigne = Mot & radical.Text & Fin(i) & vbNewLine
            Mot = DebutLigne
        Next i
        Conjugaison.Text = Mot

        Dim posD As Integer
        posD = 1
        Do While (posD)
            posD = InStr(posD + 1, Conjugaison.Text, vbLf)
            If posD = 0 Then Exit Do
            Conjugaison.Select((posD - 4), 3)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim rad As String
        Dim DebutLigne, Mot, FinPS() As String

        ' Passé simple endings are all five characters wide, including "îmes " and "irent", which
        ' matches the five-character selection below.
        FinPS = New String() {"is" & Space(3), "is" & Space(3), "it" & Space(3), "îmes ", "îtes ", "irent"}

        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        Mot = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                DebutLigne = Mot & pronom(6) & vbTab & radical.Text & FinPS(i) & vbNewLine
            Else : DebutLigne = Mot & pronom(i) & vbTab & radical.Text & FinPS(i) & vbNewLine
            End If
            Mot = DebutLigne
        Next i
        Conjugaison.Text = Mot

        Dim posD As Integer
        posD = 1
        Do While (posD)
            posD = InStr(posD + 1, Conjugaison.Text, vbLf)
            If posD = 0 Then Exit Do
            Conjugaison.Select((posD - 6), 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim i, j As Integer
        Dim EtreAuxiliaire(), Avoir() As String
        Dim DebutLigne, Mot, PronomEtre(), PronomAvoir() As String
        ' Être has eight entries because il/on and elle, and ils and elles, are split onto their
        ' own lines so that agreement endings can be added; avoir keeps six lines.
        EtreAuxiliaire = New String() {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        PronomEtre = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Avoir = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        PronomAvoir = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mot = ""

        ' Without the "*" marker the participle is written unchanged after avoir; with it, the
        ' être branch adds the agreement endings.
        If derniereL <> "*" Then
            For i = 0 To 5
                DebutLigne = Mot & PronomAvoir(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
        Else
            For i = 0 To 2
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
            ' After être, elle takes "e", nous, vous and ils take "s", and elles takes "es"; for
            ' example participe "descendu" gives "elle est descendue" and "elles sont descendues".
            DebutLigne = Mot & PronomEtre(3) & vbTab & EtreAuxiliaire(3) & participe.Text & "e" & vbNewLine
            Mot = DebutLigne
            For i = 4 To 6
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & "s" & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(7) & vbTab & EtreAuxiliaire(7) & participe.Text & "es" & vbNewLine
            Mot = DebutLigne
        End If

        ' The coloring below searches this text, so it must be assigned before the loop runs.
        Conjugaison.Text = Mot

        Dim posD, PosF As Integer
        posD = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                ' Each search begins one past the previous match, so the auxiliaries are found
                ' line by line in person order; this holds only while no earlier text contains the
                ' next auxiliary string.
                posD = InStr(posD + 1, Conjugaison.Text, Avoir(j))
                PosF = Avoir(j).Length
                ' InStr is 1-based and Select is zero-based, hence the minus one; the length
                ' includes the auxiliary's trailing space.
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        Else
            For j = 0 To 7
                posD = InStr(posD + 1, Conjugaison.Text, EtreAuxiliaire(j))
                PosF = EtreAuxiliaire(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        End If

    End Sub


    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, j As Integer
        Dim EtreAuxiliaire(), Avoir() As String
        Dim DebutLigne, Mot, PronomEtre(), PronomAvoir() As String
        ' Same construction as the passé composé; only the auxiliary and pronoun tables differ.
        EtreAuxiliaire = New String() {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' The être pronoun list starts with "j' " here, because "étais" begins with a vowel.
        PronomEtre = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Avoir = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        PronomAvoir = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mot = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                DebutLigne = Mot & PronomAvoir(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
        Else
            For i = 0 To 2
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(3) & vbTab & EtreAuxiliaire(3) & participe.Text & "e" & vbNewLine
            Mot = DebutLigne
            For i = 4 To 6
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & "s" & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(7) & vbTab & EtreAuxiliaire(7) & participe.Text & "es" & vbNewLine
            Mot = DebutLigne
        End If

        Conjugaison.Text = Mot

        Dim posD, PosF As Integer
        posD = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                ' Same ordered search as the passé composé: each match must lie after the one
                ' before it.
                posD = InStr(posD + 1, Conjugaison.Text, Avoir(j))
                PosF = Avoir(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        Else
            For j = 0 To 7
                posD = InStr(posD + 1, Conjugaison.Text, EtreAuxiliaire(j))
                PosF = EtreAuxiliaire(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        End If

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i, j As Integer
        Dim EtreAuxiliaire(), Avoir() As String
        Dim DebutLigne, Mot, PronomEtre(), PronomAvoir() As String
        ' "fus" and "fut" carry two trailing spaces, so their blue highlight also covers the extra
        ' space.
        EtreAuxiliaire = New String() {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        PronomEtre = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' The avoir forms here are the passé simple of avoir, each followed by the participle.
        Avoir = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        PronomAvoir = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mot = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                DebutLigne = Mot & PronomAvoir(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
        Else
            For i = 0 To 2
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(3) & vbTab & EtreAuxiliaire(3) & participe.Text & "e" & vbNewLine
            Mot = DebutLigne
            For i = 4 To 6
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & "s" & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(7) & vbTab & EtreAuxiliaire(7) & participe.Text & "es" & vbNewLine
            Mot = DebutLigne
        End If

        Conjugaison.Text = Mot

        Dim posD, PosF As Integer
        posD = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                posD = InStr(posD + 1, Conjugaison.Text, Avoir(j))
                PosF = Avoir(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        Else
            For j = 0 To 7
                posD = InStr(posD + 1, Conjugaison.Text, EtreAuxiliaire(j))
                PosF = EtreAuxiliaire(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        End If

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i, j As Integer
        Dim EtreAuxiliaire(), Avoir() As String
        Dim DebutLigne, Mot, PronomEtre(), PronomAvoir() As String
        ' Future forms of être; the elle and elles rows again receive the agreement endings below.
        EtreAuxiliaire = New String() {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        PronomEtre = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' Future forms of avoir, in the same six-person order as PronomAvoir.
        Avoir = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        PronomAvoir = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mot = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                DebutLigne = Mot & PronomAvoir(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
        Else
            For i = 0 To 2
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(3) & vbTab & EtreAuxiliaire(3) & participe.Text & "e" & vbNewLine
            Mot = DebutLigne
            For i = 4 To 6
                DebutLigne = Mot & PronomEtre(i) & vbTab & EtreAuxiliaire(i) & participe.Text & "s" & vbNewLine
                Mot = DebutLigne
            Next i
            DebutLigne = Mot & PronomEtre(7) & vbTab & EtreAuxiliaire(7) & participe.Text & "es" & vbNewLine
            Mot = DebutLigne
        End If

        Conjugaison.Text = Mot

        Dim posD, PosF As Integer
        posD = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                posD = InStr(posD + 1, Conjugaison.Text, Avoir(j))
                PosF = Avoir(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        Else
            For j = 0 To 7
                posD = InStr(posD + 1, Conjugaison.Text, EtreAuxiliaire(j))
                PosF = EtreAuxiliaire(j).Length
                Conjugaison.Select(posD - 1, PosF)
                Conjugaison.SelectionColor = Color.Blue
            Next j
        End If

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The raw entry is stored in Aconjuguer so that Activated can parse the same verb again
        ' later.
        Dim Choix As String = Verbes.SelectedItem.ToString
        Aconjuguer = Choix
        ' The entry must not be empty, because Substring with a start of -1 throws.
        derniereL = Choix.Substring(Len(Choix) - 1, 1)
        If derniereL = "*" Then
            ' The trailing "*" is dropped so the infinitive shows only the verb.
            infinitif.Text = Choix.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Choix
        End If
        ' The radical is the infinitive without its last two letters, and the participle adds "u";
        ' for example "rendre" gives "rend" and "rendu". Infinitives shorter than two characters
        ' throw here.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        ' This comparison against the lowercase vowels decides elision for person 0.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeRendre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activation repeats the same parse from Aconjuguer, so the fields are filled even if
        ' Verbes was never used; Aconjuguer must hold a non-empty entry.
        Dim Choix As String = Aconjuguer
        derniereL = Choix.Substring(Len(Choix) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Choix.Substring(0, Aconjuguer.Length - 1)
        Else
            infinitif.Text = Choix
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form; this form stays open behind it.
        TroisiemeRendreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first, so both forms close together.
        TroisiemeRendreS.Close()
        Me.Close()
    End Sub
End Class
