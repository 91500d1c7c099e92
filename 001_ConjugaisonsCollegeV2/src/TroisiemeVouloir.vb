''' <summary>
''' Conjugates a verb of the vouloir pattern into the Conjugaison box, with one button per tense.
''' Verbes_SelectedIndexChanged and the Activated handler must run first: they fill radical (the
''' infinitive minus its last six characters), participe (radical plus "oulu") and premiereL (the
''' first letter), which every tense handler reads. Simple tenses join a pronoun, the radical and a
''' fixed-width ending for each person, then colour each ending red by counting back from every line
''' feed. Compound tenses join a pronoun, an auxiliary and the participle, then colour each
''' auxiliary blue by searching for it in order. The subjunctive is delegated to the
''' TroisiemeVouloirS form.
''' </summary>
Public Class TroisiemeVouloir
    ''' <summary>
    ''' First character of the current infinitive. Simple-tense handlers compare it with lowercase
    ''' vowels to pick "j' " over "je ", so an uppercase first letter never matches.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow the six persons; index 6 is the elided first person, used only by the
    ''' vowel branch. The tabs pad each pronoun so the verb forms line up in one column.
    ''' </summary>
    Dim pronom As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim nombre As Integer
        Dim numeros As String
        ' Each ending is padded to exactly six characters, which is the fixed length the red
        ' highlight below selects.
        Dim finPresent As String() = {"eux" & "   ", "eux" & "   ", "eut" & "   ", "oulons", "oulez" & " ", "eulent"}
        numeros = ""
        For nombre = 0 To 5
            ' The elided pronom(6) applies only to the first person (nombre = 0) and only when the
            ' verb starts with one of the six listed lowercase vowels.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                numeros = numeros & pronom(6) & vbTab & radical.Text & finPresent(nombre) & vbNewLine
            Else
                numeros = numeros & pronom(nombre) & vbTab & radical.Text & finPresent(nombre) & vbNewLine    'Dans chaque nombre on introduit les données des verbes. Les toutes premiers pronoms (je) sont remplacés par j'
            End If
        Next
        Conjugaison.Text = numeros
        Dim intLastIndex As Integer = 1             'La boucle suivant est temporairement copiés à partir du forum Visual Basic C. C'est l'algorithme permettant de replacer le curseur au début d'un mot choisi afin de la selectionner. Je le ferai personellement dans quelques temps ceci étant assez compliqué.
        ' Conjugaison keeps each line break as a single vbLf, as a RichTextBox does, so the ending
        ' sits just before each line feed. Take "vouloir": the radical is "v", and the first line
        ' is "je " plus two tabs, a tab, "v" and "eux   ". Its vbLf is at 1-based position 14, so
        ' Select(14 - 7, 6) covers the 0-based characters 7 to 12, which are exactly the ending.
        While intLastIndex <> 0
            intLastIndex = InStr(intLastIndex + 1, Conjugaison.Text, vbLf)
            If intLastIndex = 0 Then Exit While
            ' The offset and length depend on the six-character width of finPresent. Changing any
            ' ending's padding would shift the red highlight.
            Conjugaison.Select(intLastIndex - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim nombre As Integer
        Dim numeros As String
        ' These endings are padded to eight characters, which matches Select(intLastIndex - 9, 8)
        ' below.
        Dim finimparfait As String() = {"oulais" & "  ", "oulais" & "  ", "oulait" & "  ", "oulions ", "ouliez" & "  ", "oulaient"}
        numeros = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                numeros = numeros & pronom(6) & vbTab & radical.Text & finimparfait(nombre) & vbNewLine
            Else
                numeros = numeros & pronom(nombre) & vbTab & radical.Text & finimparfait(nombre) & vbNewLine    'Dans chaque nombre on introduit les données des verbes. Les toutes premiers pronoms (je) sont remplacés par j'
            End If
        Next
        Conjugaison.Text = numeros
        Dim intLastIndex As Integer = 1
        While intLastIndex <> 0
            intLastIndex = InStr(intLastIndex + 1, Conjugaison.Text, vbLf)
            If intLastIndex = 0 Then Exit While
            ' The same back-count as in present_Click, widened to the eight-character imperfect
            ' endings.
            Conjugaison.Select(intLastIndex - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim nombre As Integer
        Dim numeros As String
        ' These future endings are padded to seven characters, which matches Select(intLastIndex -
        ' 8, 7).
        Dim finfutur As String() = {"oudrai ", "oudras ", "oudra  ", "oudrons", "oudrez ", "oudront"}
        numeros = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                numeros = numeros & pronom(6) & vbTab & radical.Text & finfutur(nombre) & vbNewLine
            Else
                numeros = numeros & pronom(nombre) & vbTab & radical.Text & finfutur(nombre) & vbNewLine
            End If
        Next
        Conjugaison.Text = numeros
        Dim intLastIndex As Integer = 1
        While intLastIndex <> 0
            intLastIndex = InStr(intLastIndex + 1, Conjugaison.Text, vbLf)
            If intLastIndex = 0 Then Exit While
            Conjugaison.Select(intLastIndex - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim numeros As String                           'La conjugaison de l'impératif est plus simple que la conjugaison de l'indicatif qui précède. Il n'y a pas de pronom.
        Dim nombre As Integer
        ' The three imperative persons have no pronoun, so each line is only the radical plus a
        ' seven-character ending.
        Dim finimperatif As String() = {"euille ", "oulons ", "euillez"}
        numeros = ""
        For nombre = 0 To 2
            numeros = numeros & radical.Text & finimperatif(nombre) & vbNewLine
        Next
        Conjugaison.Text = numeros
        Dim intLastIndex As Integer = 1
        While intLastIndex <> 0
            intLastIndex = InStr(intLastIndex + 1, Conjugaison.Text, vbLf)
            If intLastIndex = 0 Then Exit While
            ' Without a pronoun the ending still ends right before each vbLf, so the
            ' seven-character back-count works unchanged.
            Conjugaison.Select(intLastIndex - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim nombre As Integer
        Dim finPasseSimple As String()
        Dim numeros As String
        Dim radicalfinPasseSimple As String
        ' All six endings are eight characters wide, which matches Select(intLastIndex - 9, 8)
        ' further down.
        finPasseSimple = {"oulus" & "   ", "oulus" & "   ", "oulut" & "   ", "oulûmes ", "oulûtes ", "oulurent"}
        radicalfinPasseSimple = radical.Text.Substring(0, Len(radical.Text) - 1)                                                                'pour exterioriser le radicalfinPasseSimple. On retirer le "u" de la fin du radical et on ajoute la terminaison (finPasseSimple)
        numeros = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                numeros = numeros & pronom(6) & vbTab & radical.Text & finPasseSimple(nombre) & vbNewLine
            Else
                numeros = numeros & pronom(nombre) & vbTab & radical.Text & finPasseSimple(nombre) & vbNewLine
            End If
        Next
        Conjugaison.Text = numeros
        Dim intLastIndex As Integer = 1
        While intLastIndex <> 0
            intLastIndex = InStr(intLastIndex + 1, Conjugaison.Text, vbLf)
            If intLastIndex = 0 Then Exit While
            Conjugaison.Select(intLastIndex - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary carries a trailing space. That space separates it from the participle and
        ' is also part of the text searched for and coloured.
        Dim debutPasseCompose As String() = {"ai" & " ", "as" & " ", "a ", "avons ", "avez" & " ", "ont" & " "}
        ' There is no "je" form here, because every auxiliary of this tense starts with a vowel,
        ' so the first person is always "j' ".
        Dim pronomDebutPasseCompose As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim debutlongueur As Integer
        Dim nombre As Integer
        Dim numeros As String
        Dim loop1 As Integer
        Dim loop2 As Integer
        numeros = ""
        For loop1 = 0 To 5
            numeros = numeros & pronomDebutPasseCompose(loop1) & vbTab & debutPasseCompose(loop1) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = numeros
        nombre = 1
        loop2 = 0
        Do
            ' Each search starts one past where the previous auxiliary was found, so auxiliaries
            ' are located in line order. vbBinaryCompare makes the match case-sensitive.
            nombre = InStr(nombre + 1, Conjugaison.Text, debutPasseCompose(loop2), vbBinaryCompare)
            debutlongueur = (debutPasseCompose(loop2)).Length
            ' InStr returns a 1-based position, while Select takes a 0-based start, hence nombre -
            ' 1.
            Conjugaison.Select(nombre - 1, debutlongueur)
            Conjugaison.SelectionColor = Color.Blue
            loop2 = loop2 + 1
        Loop While loop2 <= 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' "avais " appears twice. The search for the second one starts one character after the
        ' first match, so it lands on the "tu" line rather than finding the "j'" line again.
        Dim debutPlusParfait As String() = {"avais" & " ", "avais" & " ", "avait" & " ", "avions ", "aviez" & " ", "avaient "}
        Dim pronomDebutPlusParfait As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim debutlongueur As Integer
        Dim nombre As Integer
        Dim numeros As String
        Dim loop1 As Integer
        Dim loop2 As Integer
        numeros = ""
        For loop1 = 0 To 5
            numeros = numeros & pronomDebutPlusParfait(loop1) & vbTab & debutPlusParfait(loop1) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = numeros
        nombre = 1
        loop2 = 0
        Do
            ' For example, if the j' line's "avais " starts at position 8, the next search begins
            ' at 9 and finds the copy on the following line.
            nombre = InStr(nombre + 1, Conjugaison.Text, debutPlusParfait(loop2), vbBinaryCompare)
            debutlongueur = (debutPlusParfait(loop2)).Length
            Conjugaison.Select(nombre - 1, debutlongueur)
            Conjugaison.SelectionColor = Color.Blue
            loop2 = loop2 + 1
        Loop While loop2 <= 5
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The auxiliaries of the passé antérieur use the same layout and the same blue
        ' search-and-colour pass as the other compound tenses.
        Dim debutPasseAnterieur As String() = {"eus" & " ", "eus" & " ", "eut" & " ", "eûmes ", "eûtes" & " ", "eurent" & " "}
        Dim pronomDebutPasseAnterieur As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim debutlongueur As Integer
        Dim nombre As Integer
        Dim numeros As String
        Dim loop1 As Integer
        Dim loop2 As Integer
        numeros = ""
        For loop1 = 0 To 5
            numeros = numeros & pronomDebutPasseAnterieur(loop1) & vbTab & debutPasseAnterieur(loop1) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = numeros
        nombre = 1
        loop2 = 0
        Do
            nombre = InStr(nombre + 1, Conjugaison.Text, debutPasseAnterieur(loop2), vbBinaryCompare)
            debutlongueur = (debutPasseAnterieur(loop2)).Length
            Conjugaison.Select(nombre - 1, debutlongueur)
            Conjugaison.SelectionColor = Color.Blue
            loop2 = loop2 + 1
        Loop While loop2 <= 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' The trailing space keeps "aura " from matching inside "auras ", because the letter after
        ' "aura" there is "s", not a space.
        Dim debutFuturAnterieur As String() = {"aurai" & " ", "auras" & " ", "aura" & " ", "aurons ", "aurez" & " ", "auront" & " "}
        Dim pronomDebutFuturAnterieur As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim debutlongueur As Integer
        Dim nombre As Integer
        Dim numeros As String
        Dim loop1 As Integer
        Dim loop2 As Integer
        numeros = ""
        For loop1 = 0 To 5
            numeros = numeros & pronomDebutFuturAnterieur(loop1) & vbTab & debutFuturAnterieur(loop1) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = numeros
        nombre = 1
        loop2 = 0
        Do
            ' Searching from just past the previous hit, and not from the start of the text, lets
            ' each auxiliary match its own line.
            nombre = InStr(nombre + 1, Conjugaison.Text, debutFuturAnterieur(loop2), vbBinaryCompare)
            debutlongueur = (debutFuturAnterieur(loop2)).Length
            Conjugaison.Select(nombre - 1, debutlongueur)
            Conjugaison.SelectionColor = Color.Blue
            loop2 = loop2 + 1
        Loop While loop2 <= 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim VerbeRadical As String
        Dim PremiereLettre As String
        infinitif.Text = Verbes.SelectedItem.ToString()                     'Dans la combo box, le text selectionné devient le text dans le label infinitif.
        ' Aconjuguer holds the chosen infinitive so the Activated handler can rebuild the same
        ' labels when the form regains focus.
        Aconjuguer = infinitif.Text
        ' Dropping the last six characters keeps only what comes before "ouloir". For example,
        ' "vouloir" gives "v", and "revouloir" gives "rev". The infinitive needs at least six
        ' characters, or Substring throws.
        VerbeRadical = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)     'selection du radical dans le label infinitif pour le mettre à part dans radical.text
        radical.Text = VerbeRadical
        ' For "vouloir" this gives "voulu", which the compound-tense handlers append after the
        ' auxiliary.
        participe.Text = radical.Text & "oulu"
        ' This is stored in premiereL for the elision test in the simple-tense handlers.
        PremiereLettre = infinitif.Text.Substring(0, 1)
        premiereL = PremiereLettre
    End Sub

    Private Sub TroisiemeVouloir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim VerbeRadical As String
        Dim PremiereLettre As String
        ' This repeats the derivation from the selection handler using the stored Aconjuguer, so
        ' the radical, participle and first letter are refreshed each time the form is activated.
        infinitif.Text = Aconjuguer
        VerbeRadical = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)     'selection du radical dans le label infinitif pour le mettre à part dans radical.text
        radical.Text = VerbeRadical
        participe.Text = radical.Text & "oulu"
        PremiereLettre = infinitif.Text.Substring(0, 1)
        premiereL = PremiereLettre
    End Sub


    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive is shown on the separate TroisiemeVouloirS form. This form stays open
        ' behind it.
        TroisiemeVouloirS.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both forms are closed together, the subjunctive one first, so this button leaves neither
        ' form on screen.
        TroisiemeVouloirS.Close()
        Me.Close()
    End Sub
End Class
