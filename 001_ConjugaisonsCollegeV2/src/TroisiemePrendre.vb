''' <summary>
''' Builds conjugation tables for verbes conjugated like "prendre" and shows them in the Conjugaison
''' box, one line per person, with the ending coloured. The infinitive comes from the module-level
''' variable Aconjuguer when the form is activated, or from the Verbes list; both paths derive the
''' radical, the past participle and the first letter (premiereL) that every tense handler then
''' reads. Simple tenses append a fixed-width ending to the radical and colour it in red by counting
''' back from each line feed. Compound tenses put a form of avoir before the participle and colour
''' that form in blue by searching for it in order. Subjunctive forms are delegated to the separate
''' TroisiemePrendreS form.
''' </summary>
Public Class TroisiemePrendre

    Private premiereL As String ' recoit la premiere lettre du verbe à conjuguer
    ''' <summary>
    ''' Indices 0 to 5 are the six persons and index 6 is the elided "j'" used before a vowel; the
    ''' trailing tabs line the verb column up in the text box.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Every ending is padded with spaces to exactly 6 characters, so the colouring loop below
        ' can select a fixed width without knowing which person a line is.
        Dim terminaisons() As String = {"ends  ", "ends  ", "end   ", "enons ", "enez  ", "ennent"}
        Dim verbe As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur de la terminaison
        Dim c As Integer = 1
        ' Walks the text from line feed to line feed; c holds the 1-based position of the last one
        ' found and the search restarts one past it, ending when InStr returns 0 after the last
        ' line.
        Do Until c = 0
            c = InStr(c + 1, Conjugaison.Text, vbLf)
            If c = 0 Then Exit Do
            ' The offset assumes each line break in Conjugaison.Text is a single LF: with c as its
            ' 1-based position, the LF sits at 0-based index c-1, so the 6-character ending
            ' occupies indexes c-7 to c-2, trailing spaces included.
            Conjugaison.Select(c - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' Endings are padded to 7 characters, hence the select width of 7 and the offset c-8
        ' below.
        Dim terminaisons() As String = {"enais  ", "enais  ", "enait  ", "enions ", "eniez  ", "enaient"}
        Dim verbe As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur de la terminaison
        Dim c As Integer = 1
        Do Until c = 0
            c = InStr(c + 1, Conjugaison.Text, vbLf)
            If c = 0 Then Exit Do
            Conjugaison.Select(c - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        ' Also padded to 7 characters, so the same c-8, 7 selection as the imparfait applies.
        Dim terminaisons() As String = {"endrai ", "endras ", "endra  ", "endrons", "endrez ", "endront"}
        Dim verbe As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur de la terminaison
        Dim c As Integer = 1
        Do Until c = 0
            c = InStr(c + 1, Conjugaison.Text, vbLf)
            If c = 0 Then Exit Do
            Conjugaison.Select(c - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        ' The imperative has only three forms (tu, nous, vous) and no pronoun, so each line is
        ' just radical plus a 5-character ending.
        Dim terminaisons() As String = {"ends ", "enons", "enez "}
        Dim verbe As String = ""

        For i = 0 To 2
            verbe = verbe & radical.Text & terminaisons(i) & vbNewLine
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur de la terminaison
        Dim c As Integer = 1
        Do Until c = 0
            c = InStr(c + 1, Conjugaison.Text, vbLf)
            If c = 0 Then Exit Do
            ' Five-character endings: the LF is at 0-based c-1, so the ending starts at c-6.
            Conjugaison.Select(c - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Endings are 5 characters wide and go onto the full radical, e.g. "pr" plus "is" gives
        ' "pris".
        Dim terminaisons() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim R As String = radical.Text.Substring(0, (Len(radical.Text) - 1))
        Dim verbe As String = ""
        Dim i As Integer

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur de la terminaison
        Dim c As Integer = 1
        Do Until c = 0
            c = InStr(c + 1, Conjugaison.Text, vbLf)
            If c = 0 Then Exit Do
            Conjugaison.Select(c - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim terminaisons() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the class field and starts with "j'" for every verb, because each
        ' form of avoir used here begins with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbe As String = ""
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer

        For i = 0 To 5
            ' Each line is pronoun, auxiliary form with its trailing space, then the participle,
            ' e.g. "tu", tabs, "as pris".
            verbe = verbe & pronom(i) & vbTab & terminaisons(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur des terminaisons
        x = 1
        For y = 0 To 5
            ' Each search starts one past the previous match, so the forms must appear in the same
            ' order as the lines; x is the 1-based match position and x-1 converts it to the
            ' 0-based start Select expects.
            x = InStr(x + 1, Conjugaison.Text, terminaisons(y))
            Dim len As Integer = (terminaisons(y)).Length
            Conjugaison.Select(x - 1, len)
            Conjugaison.SelectionColor = Color.Blue
        Next y

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisons() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbe As String = ""
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer

        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab & terminaisons(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur des terminaisons
        x = 1
        For y = 0 To 5
            ' Restarting at x+1 lets the repeated "avais " be found twice: the second search skips
            ' the first occurrence and lands on the tu line.
            x = InStr(x + 1, Conjugaison.Text, terminaisons(y))
            Dim len As Integer = (terminaisons(y)).Length
            Conjugaison.Select(x - 1, len)
            Conjugaison.SelectionColor = Color.Blue
        Next y
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Same ordered search as the other compound tenses; "eus " appears twice and is matched
        ' once per line.
        Dim terminaisons() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbe As String = ""
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer

        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab & terminaisons(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur des terminaisons
        x = 1
        For y = 0 To 5
            x = InStr(x + 1, Conjugaison.Text, terminaisons(y))
            Dim len As Integer = (terminaisons(y)).Length
            Conjugaison.Select(x - 1, len)
            Conjugaison.SelectionColor = Color.Blue
        Next y
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Auxiliary forms in the futur; the spaces keep "aura " from matching inside "aurai " or
        ' "auras ".
        Dim terminaisons() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim verbe As String = ""
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer

        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab & terminaisons(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = verbe

        ' Mise en couleur des terminaisons
        x = 1
        For y = 0 To 5
            x = InStr(x + 1, Conjugaison.Text, terminaisons(y))
            Dim len As Integer = (terminaisons(y)).Length
            Conjugaison.Select(x - 1, len)
            Conjugaison.SelectionColor = Color.Blue
        Next y
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text                        ' affecte la variable du module avec le verbe à conjuguer
        ' Drops the last five characters of the infinitive, e.g. "prendre" (7) gives "pr" and
        ' "apprendre" gives "appr"; an item shorter than five characters would make Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 5)) ' Recupère le radical
        ' The participle is the radical plus "is", e.g. "pris"; the compound tense handlers read
        ' it from this text box.
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)              ' Recupère la premiere lettre
    End Sub

    Private Sub TroisiemePrendre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the fields are rebuilt from
        ' Aconjuguer, which the list handler also keeps up to date, and both paths agree.
        infinitif.Text = Aconjuguer                        ' affecte la variable du module avec le verbe à conjuguer
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 5)) ' Recupère le radical
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)              ' Recupère la premiere lettre
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of the subjunctive form; this form stays open alongside it.
        My.Forms.TroisiemePrendreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form before this one so that neither stays open after leaving.
        My.Forms.TroisiemePrendreS.Close()
        Me.Close()
    End Sub

End Class
