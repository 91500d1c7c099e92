''' <summary>
''' Builds conjugation tables in the Conjugaison rich text box for verbs of the bouillir pattern,
''' each row a tab-aligned pronoun, then the stem, then a padded ending. Choosing a verb in Verbes,
''' or activating the form, fills these fields: the infinitive, the stem in radical (the infinitive
''' minus its last five letters), the participle in participe (the stem plus "illi") and the first
''' letter in premiereL. Each tense button then reads those fields and writes six rows, or three for
''' the imperative. It colors the endings red in the simple tenses and the auxiliary blue in the
''' compound ones, so the stem must be set before any tense button is used.
''' </summary>
Public Class TroisiemeBouillir
    ''' <summary>
    ''' First letter of the infinitive; a lowercase a, e, i, o, u or é makes the first row use the
    ''' elided pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the stems line up in one column; index 6 replaces index 0 before a
    ''' vowel.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'conjuguer au présent

        Dim i As Integer
        Dim complement As String
        ' Every ending is padded to six characters so the highlighting loop can select a fixed
        ' width back from each line break.
        Dim terminaisons() As String = {"s     ", "s     ", "t     ", "illons", "illez ", "illent"}
        complement = ""
        For i = 0 To 5
            ' Only the first row (i = 0) elides, since only "je" changes before a vowel.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                complement &= pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                complement &= pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = complement
        ' Walks the line breaks and colors the six characters before each one, treating each break
        ' as one character. For "bouillir" the first row is "je " plus three tabs plus "bou" plus
        ' "s     ", 15 characters, so the break is at position 16 and Select(9, 6) covers the
        ' ending.
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' i is the 1-based position of the break, so i - 7 is the zero-based start of the
            ' six-character ending just before it.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'conjuguer à l'imparfait

        Dim i As Integer
        Dim complement As String
        ' Endings here are eight characters wide, which is why the loop below selects from i - 9.
        Dim terminaisons() As String = {"illais  ", "illais  ", "illait  ", "illions ", "illiez  ", "illaient"}
        complement = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                complement &= pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                complement &= pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If

        Next

        Conjugaison.Text = complement

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        'conjuguer au futur

        Dim i As Integer
        Dim complement As String
        ' Padded to eight characters to match the Select(i - 9, 8) below.
        Dim terminaisons() As String = {"illirai ", "illiras ", "illira  ", "illirons", "illirez ", "illiront"}
        complement = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                complement &= pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                complement &= pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = complement

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        'conjuguer à l'impératif

        Dim i As Integer
        ' The imperative has no pronouns and only three rows, but keeps the six-character width
        ' used by the present.
        Dim complement As String, terminaisons() As String = {"s     ", "illons", "illez "}
        complement = ""
        For i = 0 To 2
            complement &= radical.Text & terminaisons(i) & vbCrLf
        Next

        Conjugaison.Text = complement

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' Same six-character offset as the present, since the endings share that width.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        'conjuguer au passé simple

        Dim i As Integer, complement As String, racinehilli As String, terminaisons() As String = {"illis   ", "illis   ", "illit   ", "illîmes ", "illîtes ", "illirent"}
        racinehilli = radical.Text.Substring(0, Len(radical.Text) - 1)

        complement = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                complement &= pronom(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                complement &= pronom(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = complement

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        'conjuguer au passé composé

        Dim i As Integer, j As Integer, nb As Integer, complement As String, terminaisons() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}, newpronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        complement = ""
        For j = 0 To 5
            ' Compound rows put the auxiliary before the participle, so only the auxiliary carries
            ' the changing form.
            complement &= newpronom(j) & vbTab & terminaisons(j) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = complement

        i = 1
        j = 0
        ' Colors each auxiliary in turn, searching from just past the previous match so each one
        ' is found on its own row.
        While j <= 5
            i = InStr(i + 1, Conjugaison.Text, terminaisons(j))
            nb = terminaisons(j).Length
            ' InStr is 1-based and Select is zero-based, hence i - 1; the width comes from the
            ' auxiliary itself.
            Conjugaison.Select(i - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
            j += 1
        End While
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        'conjuguer au plus que parfait

        Dim i As Integer, j As Integer, nb As Integer, complement As String, terminaisons() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}, newpronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        complement = ""
        For j = 0 To 5
            complement &= newpronom(j) & vbTab & terminaisons(j) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = complement

        i = 1
        j = 0
        While j <= 5
            i = InStr(i + 1, Conjugaison.Text, terminaisons(j))
            nb = terminaisons(j).Length
            Conjugaison.Select(i - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
            j += 1
        End While
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        'conjuguer au passé antérieur

        Dim i As Integer, j As Integer, nb As Integer, complement As String, terminaisons() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}, newpronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        complement = ""
        For j = 0 To 5
            complement &= newpronom(j) & vbTab & terminaisons(j) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = complement

        i = 1
        j = 0
        While j <= 5
            i = InStr(i + 1, Conjugaison.Text, terminaisons(j))
            nb = terminaisons(j).Length
            Conjugaison.Select(i - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
            j += 1
        End While
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        'conjuguer au futur antérieur

        Dim i As Integer, j As Integer, nb As Integer, complement As String, terminaisons() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}, newpronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        complement = ""
        For j = 0 To 5
            complement &= newpronom(j) & vbTab & terminaisons(j) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = complement

        i = 1
        j = 0
        While j <= 5
            i = InStr(i + 1, Conjugaison.Text, terminaisons(j))
            nb = terminaisons(j).Length
            Conjugaison.Select(i - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
            j += 1
        End While
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen verb is also stored in Aconjuguer so the Activated handler restores it when
        ' the form regains focus.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last five letters of the infinitive, so "bouillir" gives the stem "bou"; an
        ' infinitive shorter than five characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' The participle is the stem plus "illi", giving "bouilli" for "bouillir".
        participe.Text = radical.Text & "illi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeBouillir_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated, rebuilding every derived field from Aconjuguer. It
        ' repeats the selection handler's derivation, so the two must change together.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & "illi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the TroisièmeBouillirS form for the subjunctive.
        TroisièmeBouillirS.Show()
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form along with this one.
        TroisièmeBouillirS.Close()
        Me.Close()
    End Sub

End Class
