''' <summary>
''' Builds conjugation tables for one verb in a rich text box. The radical is the infinitive minus
''' its last four letters, and each tense button adds that tense's endings to it.
''' Verbes_SelectedIndexChanged or Activated must run before any tense button, because they fill
''' radical, participe and premiereL from the shared Aconjuguer value. Simple tenses pair the pronom
''' array with space-padded endings and colour those endings red. Compound tenses put an auxiliary
''' before participe and colour the auxiliary blue, while the subjunctive is shown by
''' TroisiemePeindreS.
''' </summary>
Public Class TroisiemePeindre

    ''' <summary>
    ''' First character of the infinitive; when it is a vowel the first-person row uses the elided
    ''' pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the forms line up in one column; indexes 0 to 5 follow the six
    ''' endings, and index 6 is used only in place of index 0.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer, CompleteR As String, aff As Integer
        ' Every ending is padded with spaces to five characters so the fixed-length selection
        ' below covers the whole ending on each line; with radical "pei", row 0 becomes "peins"
        ' plus three spaces.
        Dim terminaison() = New String() {"ns   ", "ns   ", "nt   ", "gnons", "gnez ", "gnent"}
        CompleteR = ""
        For i = 0 To terminaison.Length - 1
            ' Only row 0 can be elided, and only for these six lowercase letters; a capital or any
            ' other first letter keeps "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CompleteR = CompleteR & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                CompleteR = CompleteR & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = CompleteR

        ' Starting at 1 makes the first search begin at position 2.
        aff = 1
        'Boucle d'affectation des couleurs rouges
        Do Until aff = 0
            ' aff is the 1-based position of the next line feed, so aff - 1 is its 0-based index
            ' and Select(aff - 6, 5) takes the five characters just before it, which is the padded
            ' ending; once InStr returns 0 after the last line, the loop ends.
            aff = InStr(aff + 1, Conjugaison.Text, vbLf)
            If aff = 0 Then Exit Do
            Conjugaison.Select(aff - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer, CompleteR As String, aff As Integer
        ' Endings are padded to seven characters, which matches Select(aff - 8, 7) below.
        Dim terminaison() = New String() {"gnais  ", "gnais  ", "gnait  ", "gnions ", "gniez  ", "gnaient"}
        CompleteR = ""
        For i = 0 To terminaison.Length - 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CompleteR = CompleteR & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                CompleteR = CompleteR & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = CompleteR
        aff = 1
        'Boucle d'affectation des couleurs rouges
        Do Until aff = 0
            aff = InStr(aff + 1, Conjugaison.Text, vbLf)
            If aff = 0 Then Exit Do
            ' Seven characters end just before the line feed, at 0-based index aff - 1.
            Conjugaison.Select(aff - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer, CompleteR As String, aff As Integer
        ' Endings are padded to six characters, which matches Select(aff - 7, 6) below.
        Dim terminaison() = New String() {"ndrai ", "ndras ", "ndra  ", "ndrons", "ndrez ", "ndront"}
        CompleteR = ""
        For i = 0 To terminaison.Length - 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CompleteR = CompleteR & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                CompleteR = CompleteR & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = CompleteR

        aff = 1
        'Boucle d'affectation des couleurs rouges
        Do Until aff = 0
            aff = InStr(aff + 1, Conjugaison.Text, vbLf)
            If aff = 0 Then Exit Do
            Conjugaison.Select(aff - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer, CompleteR As String, aff As Integer
        ' Imperative rows have no pronoun and only three persons; the endings still use the
        ' five-character width that Select(aff - 6, 5) expects.
        Dim terminaison() = New String() {"ns   ", "gnons", "gnez "}
        CompleteR = ""
        For i = 0 To terminaison.Length - 1
            ' Nothing here reads premiereL, so no row is elided.
            CompleteR = CompleteR & radical.Text & terminaison(i) & vbCrLf
        Next i
        Conjugaison.Text = CompleteR

        aff = 1
        'Boucle d'affectation des couleurs rouges
        Do Until aff = 0
            aff = InStr(aff + 1, Conjugaison.Text, vbLf)
            If aff = 0 Then Exit Do
            Conjugaison.Select(aff - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub


    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer, CompleteR As String, aff As Integer
        ' Endings are padded to seven characters for the Select(aff - 8, 7) below.
        Dim terminaison() = New String() {"gnis   ", "gnis   ", "gnit   ", "gnîmes ", "gnîtes ", "gnirent"}
        Dim radicalpsom = radical.Text.Substring(0, Len(radical.Text) - 1)
        CompleteR = ""
        For i = 0 To terminaison.Length - 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CompleteR = CompleteR & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                CompleteR = CompleteR & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = CompleteR

        aff = 1
        'Boucle d'affectation des couleurs rouges
        Do Until aff = 0
            aff = InStr(aff + 1, Conjugaison.Text, vbLf)
            If aff = 0 Then Exit Do
            Conjugaison.Select(aff - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary keeps a trailing space that separates it from the participle, and that
        ' space is included in the blue selection.
        Dim term() = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' Row 0 always uses "j' " because every auxiliary form in these compound tenses begins
        ' with a vowel.
        Dim pron() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, p, longu As Integer, CompleteR As String
        CompleteR = ""
        For i = 0 To term.Length - 1
            CompleteR = CompleteR & pron(i) & vbTab & term(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = CompleteR

        'Boucle d'affectation des couleurs bleues
        j = 1
        'j indique au départ dans le texte
        For p = 0 To term.Length - 1
            ' Each search starts just past the previous match, so a form that repeats from one row
            ' to the next is found on the later row and not on the earlier one again; j - 1
            ' converts the 1-based InStr result into the 0-based start that Select takes.
            j = InStr(j + 1, Conjugaison.Text, term(p))
            longu = term(p).Length
            Conjugaison.Select(j - 1, longu)
            Conjugaison.SelectionColor = Color.Blue
        Next p
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' "avais " appears for both je and tu, so the forward-moving search below is what colours
        ' the second row.
        Dim term() = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pron() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, p, longu As Integer, CompleteR As String
        CompleteR = ""
        For i = 0 To term.Length - 1
            CompleteR = CompleteR & pron(i) & vbTab & term(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = CompleteR

        'Boucle d'affectation des couleurs bleues
        j = 1
        'j indique au départ dans le texte
        For p = 0 To term.Length - 1
            ' Same forward search as in PasseCompose_Click, starting just past the previous
            ' auxiliary.
            j = InStr(j + 1, Conjugaison.Text, term(p))
            longu = term(p).Length
            Conjugaison.Select(j - 1, longu)
            Conjugaison.SelectionColor = Color.Blue
        Next p
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' "eus " repeats for the first two rows, so the search must move forward past the first
        ' match.
        Dim term() = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pron() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, p, longu As Integer, CompleteR As String
        CompleteR = ""
        For i = 0 To term.Length - 1
            CompleteR = CompleteR & pron(i) & vbTab & term(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = CompleteR

        'Boucle d'affectation des couleurs bleues
        j = 1
        'j indique au départ dans le texte
        For p = 0 To term.Length - 1
            ' Same forward search, starting one position past the previous match.
            j = InStr(j + 1, Conjugaison.Text, term(p))
            longu = term(p).Length
            Conjugaison.Select(j - 1, longu)
            Conjugaison.SelectionColor = Color.Blue
        Next p
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Every form begins with "aur", and the search order keeps each match on its own row.
        Dim term() = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pron() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, p, longu As Integer, CompleteR As String
        CompleteR = ""
        For i = 0 To term.Length - 1
            CompleteR = CompleteR & pron(i) & vbTab & term(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = CompleteR

        'Boucle d'affectation des couleurs bleues
        j = 1
        'j indique au départ dans le texte
        For p = 0 To term.Length - 1
            ' Same forward search, starting one position past the previous match.
            j = InStr(j + 1, Conjugaison.Text, term(p))
            longu = term(p).Length
            Conjugaison.Select(j - 1, longu)
            Conjugaison.SelectionColor = Color.Blue
        Next p
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The selected item becomes the infinitive, and it is also stored in Aconjuguer so
        ' Activated reloads the same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' The infinitive needs at least four characters or Substring throws; "peindre" gives the
        ' radical "pei" and, on the next line, the participle "peint".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        ' An empty infinitive would make this Substring throw.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemePeindre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated, reloading the infinitive from Aconjuguer and
        ' recomputing the same derived fields as the list selection does.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form alongside this one.
        TroisiemePeindreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first so it does not stay open after this form closes.
        TroisiemePeindreS.Close()
        Close()
    End Sub
End Class
