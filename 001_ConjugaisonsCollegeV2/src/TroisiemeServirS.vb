''' <summary>
''' Builds six-person tables for verbs whose infinitive ends in the three letters before "vir" is
''' dropped, covering the present and imperfect subjunctive, two subjunctive compound tenses, the
''' present conditional and two conditional compound forms, and shows each table in the Conjugaison
''' box. The verb arrives through the shared Aconjuguer value when the form is activated, or through
''' the Verbes list. Either way, radical, participe and the premiereL field are derived before any
''' tense button is used. Simple tenses join pronoun, radical and a padded ending, then colour the
''' ending red. Compound tenses join pronoun, auxiliary and participle, then colour the auxiliary
''' blue.
''' </summary>
Public Class TroisiemeServirS
    ''' <summary>
    ''' First character of the infinitive. The simple-tense handlers read it to choose the elided
    ''' pronoun "j'" for the first person. While it is still Nothing, no vowel test matches and "je"
    ''' is used.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Every ending is padded to five characters, so the red highlight below can count back a
        ' fixed width from each line end.
        Dim terminaisons() As String = {"ve   ", "ves  ", "ve   ", "vions", "viez ", "vent "}
        Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim Conj As String = ""
        For i = 0 To 5
            ' Only index 0 is swapped for the elided form at index 6. Only the six lowercase
            ' letters listed count as vowels.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conj = Conj & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                Conj = Conj & (pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf)
            End If
        Next
        Conjugaison.Text = Conj
        ' A RichTextBox stores each line break as a single vbLf, so each ending sits just before
        ' that character. For "servir", line one is "que je " plus three tabs (10 characters),
        ' then "ser", so the ending covers 0-based 13 to 17 and vbLf is at 1-based 19.
        Dim Debut As Integer = 1
        While Debut <> 0
            ' Each search starts just past the previous line feed. The loop stops when InStr
            ' returns 0 after the last line.
            Debut = InStr(Debut + 1, Conjugaison.Text, vbLf)
            If Debut = 0 Then Exit While
            ' Converts the 1-based InStr position to a 0-based selection start: 19 - 6 = 13
            ' selects the five ending characters.
            Conjugaison.Select(Debut - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim terminaisons() As String = {"visse   ", "visses  ", "vît     ", "vissions", "vissiez ", "vissent "}
        Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim Conj As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conj = Conj & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                Conj = Conj & (pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf)
            End If
        Next
        Conjugaison.Text = Conj
        Dim Debut As Integer = 1
        While Debut <> 0
            Debut = InStr(Debut + 1, Conjugaison.Text, vbLf)
            If Debut = 0 Then Exit While
            ' The imperfect endings are padded to eight characters, so the offset steps back nine
            ' and the selection takes eight.
            Conjugaison.Select(Debut - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim j As Integer
        Dim i As Integer
        Dim Debut As Integer
        Dim Longueur As Integer
        Dim Conj As String = ""
        Dim Auxiliaire() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' Every auxiliary here starts with a vowel, so the first pronoun is always the elided "j'"
        ' and no vowel test is needed.
        Dim pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        For j = 0 To 5
            Conj = Conj & (pronom(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf)
        Next
        Conjugaison.Text = Conj
        Debut = 1
        For i = 0 To 5
            ' Each search resumes after the previous match, so every auxiliary is found on its own
            ' line and not on an earlier one. InStr is 1-based, hence Debut - 1 when selecting.
            Debut = InStr(Debut + 1, Conjugaison.Text, Auxiliaire(i))
            Longueur = Auxiliaire(i).Length
            Conjugaison.Select(Debut - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim j As Integer
        Dim i As Integer
        Dim Debut As Integer
        Dim Longueur As Integer
        Dim Conj As String = ""
        ' The trailing space on each auxiliary keeps "eusse " from matching inside "eusses ".
        Dim Auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        For j = 0 To 5
            Conj = Conj & (pronom(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf)
        Next
        Conjugaison.Text = Conj
        Debut = 1
        For i = 0 To 5
            Debut = InStr(Debut + 1, Conjugaison.Text, Auxiliaire(i))
            Longueur = Auxiliaire(i).Length
            Conjugaison.Select(Debut - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        ' The endings are padded to eight characters to match the nine-back, eight-wide selection
        ' in the loop below.
        Dim terminaisons() As String = {"virais  ", "virais  ", "virait  ", "virions ", "viriez  ", "viraient"}
        Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        Dim Conj As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conj = Conj & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                Conj = Conj & (pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf)
            End If
        Next
        Conjugaison.Text = Conj
        Dim Debut As Integer = 1
        While Debut <> 0
            Debut = InStr(Debut + 1, Conjugaison.Text, vbLf)
            If Debut = 0 Then Exit While
            Conjugaison.Select(Debut - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim j As Integer
        Dim i As Integer
        Dim Debut As Integer
        Dim Longueur As Integer
        Dim Conj As String = ""
        Dim Auxiliaire() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For j = 0 To 5
            Conj = Conj & (pronom(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf)
        Next
        Conjugaison.Text = Conj
        Debut = 1
        For i = 0 To 5
            ' "aurais " appears for both je and tu. Starting the second search after the first hit
            ' makes it land on the tu line.
            Debut = InStr(Debut + 1, Conjugaison.Text, Auxiliaire(i))
            Longueur = Auxiliaire(i).Length
            Conjugaison.Select(Debut - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim j As Integer
        Dim i As Integer
        Dim Debut As Integer
        Dim Longueur As Integer
        Dim Conj As String = ""
        Dim Auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For j = 0 To 5
            Conj = Conj & (pronom(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf)
        Next
        Conjugaison.Text = Conj
        Debut = 1
        For i = 0 To 5
            Debut = InStr(Debut + 1, Conjugaison.Text, Auxiliaire(i))
            Longueur = Auxiliaire(i).Length
            Conjugaison.Select(Debut - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last three characters of the infinitive, so "servir" gives "ser" and the
        ' participle "servi". This needs an infinitive of at least three characters.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "vi"
        ' Recorded so the tense handlers can decide on elision without reparsing the infinitive.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    ''' <summary>
    ''' Recomputes every derived field from the shared Aconjuguer value each time the form gains
    ''' focus. A verb chosen elsewhere therefore replaces the displayed one.
    ''' </summary>
    Private Sub TroisiemeServirS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeServir form along with this one.
        TroisiemeServir.Close()
        Me.Close()
    End Sub
End Class
