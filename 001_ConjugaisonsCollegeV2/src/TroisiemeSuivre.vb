''' <summary>
''' Builds conjugation tables from an infinitive and shows them in the Conjugaison rich text box,
''' with endings or auxiliaries colored. Choosing an item in Verbes, or activating the form, sets
''' infinitif, radical, participe and premiereL from the infinitive, and each tense button then
''' reads those fields. Simple tenses join a pronoun, the radical and a padded ending on each line,
''' then color a fixed width just before each line feed red. Compound tenses join a pronoun, an
''' auxiliary form and the participle, then search for each auxiliary in turn and color it blue.
''' </summary>
Public Class TroisiemeSuivre

    ''' <summary>
    ''' First letter of the infinitive, set by the selection and activation handlers; a lowercase
    ''' vowel or "é" makes the first row use the elided pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Pronouns are padded with tabs so the verb column lines up; index 6 is the elided first
    ''' person, used in place of index 0 only.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab, "j' " & ControlChars.Tab & ControlChars.Tab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Endings are padded to four characters so the red highlight below can use one fixed width
        ' for every row.
        Dim terminaison() As String = New String() {"s   ", "s   ", "t   ", "vons", "vez ", "vent"}
        Dim verbe As String
        verbe = ""
        Dim i As Integer
        For i = 0 To 5
            ' Only row 0 can elide: with "suivre" the first letter is "s", so the row keeps "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                verbe = verbe & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe
        ' The RichTextBox stores each vbCrLf as a single line feed, so the four characters just
        ' before each line feed are the ending. For the first row, "je " plus two tabs, a tab and
        ' "sui" fill positions 0 to 8, InStr finds the line feed at 14, and Select(9, 4) covers "s
        ' ".
        Dim dernierpos As Integer = 1
        Do While dernierpos <> 0
            dernierpos = InStr(dernierpos + 1, Conjugaison.Text, vbLf)
            If dernierpos = 0 Then Exit Do ' Si DerniereTrouvee vaut 0 on sort de la boucle
            Conjugaison.Select(dernierpos - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Imparfait endings are padded to six characters, matching the Select(dernierpos - 7, 6)
        ' below.
        Dim terminaison() As String = New String() {"vais  ", "vais  ", "vait  ", "vions ", "viez  ", "vaient"}
        Dim verbe As String
        verbe = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                verbe = verbe & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe
        Dim dernierpos As Integer = 1
        Do While dernierpos <> 0
            dernierpos = InStr(dernierpos + 1, Conjugaison.Text, vbLf)
            If dernierpos = 0 Then Exit Do ' Si DerniereTrouvee vaut 0 on sort de la boucle
            Conjugaison.Select(dernierpos - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Futur endings are padded to five characters, matching the Select(dernierpos - 6, 5)
        ' below.
        Dim terminaison() As String = New String() {"vrai ", "vras ", "vra  ", "vrons", "vrez ", "vront"}
        Dim verbe As String
        verbe = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                verbe = verbe & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If

        Next
        Conjugaison.Text = verbe
        Dim dernierpos As Integer = 1
        Do While dernierpos <> 0
            dernierpos = InStr(dernierpos + 1, Conjugaison.Text, vbLf)
            If dernierpos = 0 Then Exit Do ' Si DerniereTrouvee vaut 0 on sort de la boucle
            Conjugaison.Select(dernierpos - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' The imperative has three rows and no pronouns, so premiereL is not consulted; the
        ' four-character width matches the highlight below.
        Dim terminaison() As String = New String() {"s   ", "vons", "vez "}
        Dim verbe As String
        verbe = ""
        Dim i As Integer
        For i = 0 To 2
            verbe = verbe & radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = verbe
        Dim dernierpos As Integer = 1
        Do While dernierpos <> 0
            dernierpos = InStr(dernierpos + 1, Conjugaison.Text, vbLf)
            If dernierpos = 0 Then Exit Do ' Si DerniereTrouvee vaut 0 on sort de la boucle
            Conjugaison.Select(dernierpos - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        ' Passé simple endings are padded to six characters to match the selection width below;
        ' with radical "sui" the first row reads "suivis".
        Dim terminaison() As String = New String() {"vis   ", "vis   ", "vit   ", "vîmes ", "vîtes ", "virent"}
        Dim rad2 As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim verbe As String
        verbe = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                verbe = verbe & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe
        Dim dernierpos As Integer = 1
        Do While dernierpos <> 0
            dernierpos = InStr(dernierpos + 1, Conjugaison.Text, vbLf)
            If dernierpos = 0 Then Exit Do ' Si DerniereTrouvee vaut 0 on sort de la boucle
            Conjugaison.Select(dernierpos - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Auxiliary forms keep a trailing space, so each search below matches the auxiliary as a
        ' word followed by the participle.
        Dim terminaison() As String = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local list shadows the field; "j' " comes first because the first auxiliary form
        ' here begins with a vowel.
        Dim pronom() As String = New String() {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Dim a As Integer
        Dim verbe As String
        verbe = ""
        For a = 0 To 5
            verbe = verbe & pronom(a) & ControlChars.Tab & terminaison(a) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe
        Dim i As Integer = 1
        Dim j As Integer
        Dim t As Integer = 0
        For t = 0 To 5
            ' Each search starts one past the previous match, so the six auxiliaries are found in
            ' row order. InStr is 1-based, hence Select(i - 1, j).
            i = InStr(i + 1, Conjugaison.Text, terminaison(t), CompareMethod.Binary)
            j = terminaison(t).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same construction and blue highlighting as PasseCompose, with these auxiliary forms in
        ' place of the others.
        Dim terminaison() As String = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = New String() {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Dim a As Integer
        Dim verbe As String
        verbe = ""
        For a = 0 To 5
            verbe = verbe & pronom(a) & ControlChars.Tab & terminaison(a) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe
        Dim i As Integer = 1
        Dim j As Integer
        Dim t As Integer = 0
        For t = 0 To 5
            ' Starting after the previous match keeps "avais " on row 2 from matching the row 1
            ' occurrence again.
            i = InStr(i + 1, Conjugaison.Text, terminaison(t), CompareMethod.Binary)
            j = terminaison(t).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Same construction as PasseCompose; the padded-free lengths vary per row, so the width is
        ' taken from each string below.
        Dim terminaison() As String = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = New String() {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Dim a As Integer
        Dim verbe As String
        verbe = ""
        For a = 0 To 5
            verbe = verbe & pronom(a) & ControlChars.Tab & terminaison(a) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe
        Dim i As Integer = 1
        Dim j As Integer
        Dim t As Integer = 0
        For t = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, terminaison(t), CompareMethod.Binary)
            j = terminaison(t).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Same construction as PasseCompose, with these auxiliary forms.
        Dim terminaison() As String = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = New String() {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Dim a As Integer
        Dim verbe As String
        verbe = ""
        For a = 0 To 5
            verbe = verbe & pronom(a) & ControlChars.Tab & terminaison(a) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe
        Dim i As Integer = 1
        Dim j As Integer
        Dim t As Integer = 0
        For t = 0 To 5
            ' Searching in row order means "aura " is looked for only after the match for "auras
            ' ", so it lands on the third row.
            i = InStr(i + 1, Conjugaison.Text, terminaison(t), CompareMethod.Binary)
            j = terminaison(t).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Writing Aconjuguer keeps the choice, so the Activated handler rebuilds the same verb
        ' when the form regains focus.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' The last three characters of the infinitive are dropped: "suivre" (six characters) gives
        ' "sui". Text shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus "vi", so "sui" becomes "suivi", which the compound
        ' tenses use.
        participe.Text = radical.Text & "vi"
        ' The first character is taken as is, so an uppercase vowel does not trigger the elided
        ' pronoun.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeSuivre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated, recomputing the derived fields from Aconjuguer so
        ' they match whatever was last stored there.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens TroisiemeSuivreS without closing this form.
        TroisiemeSuivreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TroisiemeSuivreS is closed first so it is not left open after this form closes.
        TroisiemeSuivreS.Close()
        Me.Close()
    End Sub
End Class
