''' <summary>
''' Builds the conjugation tables of a French verb of the venir family and shows them in the
''' Conjugaison rich text box, colouring the part that changes. When a verb is picked in Verbes or
''' the form is activated, the selected string is split into premiereL, derniereL, the infinitive,
''' the radical and the participle, and each tense button relies on those fields being set first.
''' Simple tenses join a pronoun, the radical and a padded ending, then colour each ending red by
''' counting back from the line break. Compound tenses pick avoir or être from derniereL and colour
''' the auxiliary blue.
''' </summary>
Public Class TroisiemeVenir
    ''' <summary>
    ''' First character of the infinitive; a vowel here makes the first-person row use the elided
    ''' "j' " pronoun.
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Last character of the selected list entry; "*" marks a verb conjugated with être in the
    ''' compound tenses, and any other character means avoir.
    ''' </summary>
    Private derniereL As String

    ''' <summary>
    ''' Tabs pad each pronoun so the verb columns line up; index 6 is the elided first-person form
    ''' and is only used in place of index 0.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, _
    "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
    "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim ligne As String = ""
        ' Every ending is padded with spaces to 7 characters, because the colouring loop below
        ' selects exactly 7 characters before each line break.
        Dim terminaison() As String = {"iens   ", "iens   ", "ient   ", "enons  ", "enez   ", "iennent"}
        Dim i As Integer = 0

        Do
            ' The elision test only applies when i is 0, so only the first row can change to "j'
            ' ".
            If ((premiereL = "a") Or (premiereL = "e") Or (premiereL = "i") Or (premiereL = "o") _
            Or (premiereL = "u") Or (premiereL = "é")) And (i = 0) Then
                ' Example for "venir": radical "v" and ending "iens   " give the row "je", two
                ' tabs, a tab, then "viens".
                ligne = ligne & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                ligne = ligne & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5

        Conjugaison.Text = ligne
        ' pos starts at 1, so the first search starts at character 2, and each later search starts
        ' just past the line break found before.
        Dim pos As Integer = 1
        While pos <> 0
            ' A RichTextBox keeps each line break in Text as a single LF character, so the CR
            ' added with vbCrLf is not counted when working back from pos.
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit While
            ' The 1-based pos of the LF minus 8 gives the 0-based start of the 7-character ending.
            ' For the first row, "je", two tabs, a tab, "v" and "iens   " is 14 characters, so the
            ' LF is at 15 and Select(7, 7) covers "iens   ".
            Conjugaison.Select(pos - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim ligne As String = ""
        ' These endings are also padded to 7 characters, which keeps the same Select(pos - 8, 7)
        ' offsets as the present tense.
        Dim terminaison() As String = {"enais  ", "enais  ", "enait  ", "enions ", "eniez  ", "enaient"}
        Dim i As Integer = 0

        Do
            If ((premiereL = "a") Or (premiereL = "e") Or (premiereL = "i") Or (premiereL = "o") _
            Or (premiereL = "u") Or (premiereL = "é")) And (i = 0) Then
                ligne = ligne & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                ligne = ligne & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5

        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit While
            Conjugaison.Select(pos - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim ligne As String = ""
        ' The future endings are padded to 8 characters, so the colouring below uses pos - 9 and a
        ' length of 8.
        Dim terminaison() As String = {"iendrai ", "iendras ", "iendra  ", "iendrons", "iendrez ", "iendront"}
        Dim i As Integer = 0

        Do
            If ((premiereL = "a") Or (premiereL = "e") Or (premiereL = "i") Or (premiereL = "o") _
            Or (premiereL = "u") Or (premiereL = "é")) And (i = 0) Then
                ligne = ligne & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                ligne = ligne & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5

        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit While
            Conjugaison.Select(pos - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim ligne As String = ""
        ' The imperative has only three rows and no pronoun, and its endings are padded to 5
        ' characters.
        Dim terminaison() As String = {"iens ", "enons", "enez "}
        Dim i As Integer = 0

        Do
            ' Rows hold only the radical and the ending, so premiereL and the elided pronoun are
            ' not used here.
            ligne = ligne & radical.Text & terminaison(i) & vbCrLf
            i += 1
        Loop Until i > 2

        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit While
            ' With 5-character endings, the LF at 1-based pos gives a 0-based start of pos - 6.
            Conjugaison.Select(pos - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim ligne As String = ""
        ' These endings are padded to 6 characters to match the Select(pos - 7, 6) offsets below.
        Dim terminaison() As String = {"ins   ", "ins   ", "int   ", "înmes ", "întes ", "inrent"}
        Dim i As Integer = 0

        Do
            If ((premiereL = "a") Or (premiereL = "e") Or (premiereL = "i") Or (premiereL = "o") _
            Or (premiereL = "u") Or (premiereL = "é")) And (i = 0) Then
                ligne = ligne & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                ligne = ligne & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5

        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit While
            ' Example: the row "je", tabs, "v" and "ins   " has its LF at 1-based 14, so Select(7,
            ' 6) covers the padded ending.
            Conjugaison.Select(pos - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' The être forms are paired with pronomauxilaire by index. il/on and elle, and ils and
        ' elles, have their own rows, so each has two entries.
        Dim verbeauxilaire() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        ' The first-person pronoun is "je" here because "suis" starts with a consonant.
        Dim pronomauxilaire() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, _
        "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        ' These are the avoir auxiliary forms for the six persons, placed before the participle.
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim pronominterieure() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
        "il, elle, on ", "nous " & vbTab, _
            "vous " & vbTab, "ils, elles " & vbTab}

        Dim i As Integer
        Dim ligne As String = ""

        ' derniereL decides the auxiliary: anything other than "*" builds six avoir rows with no
        ' agreement of the participle.
        If derniereL <> "*" Then
            For i = 0 To 5
                ligne = ligne & pronominterieure(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & vbCrLf
            Next
            ' With être the participle agrees with the subject: the elle row adds "e", nous, vous
            ' and ils add "s", and elles adds "es". For "venir" this gives "venue", "venus" and
            ' "venues".
            ligne = ligne & pronomauxilaire(3) & vbTab & verbeauxilaire(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & "s" & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(7) & vbTab & verbeauxilaire(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        Dim longueur As Integer

        If derniereL <> "*" Then
            For i = 0 To 5
                ' Each search starts one character past the previous match, so repeated forms such
                ' as "est " twice find successive rows in order. CompareMethod.Binary makes the
                ' match case-sensitive.
                pos = InStr(pos + 1, Conjugaison.Text, terminaison(i), CompareMethod.Binary)
                longueur = terminaison(i).Length

                ' InStr is 1-based and Select is 0-based, hence pos - 1. The selection includes
                ' the auxiliary's trailing space.
                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                ' The eight être forms are found in the same order as the rows were built, which
                ' keeps pos moving forward through the text.
                pos = InStr(pos + 1, Conjugaison.Text, verbeauxilaire(i), CompareMethod.Binary)
                longueur = verbeauxilaire(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim verbeauxilaire() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' The first-person pronoun is elided here because "étais" starts with a vowel, unlike in
        ' the passé composé.
        Dim pronomauxilaire() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, _
        "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronominterieure() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
        "il, elle, on ", "nous " & vbTab, _
            "vous " & vbTab, "ils, elles " & vbTab}

        Dim i As Integer
        Dim ligne As String = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                ligne = ligne & pronominterieure(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(3) & vbTab & verbeauxilaire(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & "s" & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(7) & vbTab & verbeauxilaire(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        Dim longueur As Integer

        If derniereL <> "*" Then
            For i = 0 To 5
                pos = InStr(pos + 1, Conjugaison.Text, terminaison(i), CompareMethod.Binary)
                longueur = terminaison(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                pos = InStr(pos + 1, Conjugaison.Text, verbeauxilaire(i), CompareMethod.Binary)
                longueur = verbeauxilaire(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The auxiliary strings differ in padding, and the colouring uses each string's own
        ' Length, so the padding only changes how many characters turn blue.
        Dim verbeauxilaire() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim pronomauxilaire() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, _
        "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronominterieure() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
        "il, elle, on ", "nous " & vbTab, _
            "vous " & vbTab, "ils, elles " & vbTab}

        Dim i As Integer
        Dim ligne As String = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                ligne = ligne & pronominterieure(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(3) & vbTab & verbeauxilaire(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & "s" & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(7) & vbTab & verbeauxilaire(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        Dim longueur As Integer

        If derniereL <> "*" Then
            For i = 0 To 5
                pos = InStr(pos + 1, Conjugaison.Text, terminaison(i), CompareMethod.Binary)
                longueur = terminaison(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                pos = InStr(pos + 1, Conjugaison.Text, verbeauxilaire(i), CompareMethod.Binary)
                longueur = verbeauxilaire(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' "sera " and "seront " each appear twice, for il/on and elle and for ils and elles. The
        ' forward-moving search below colours each occurrence in turn.
        Dim verbeauxilaire() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim pronomauxilaire() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, _
        "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronominterieure() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
        "il, elle, on ", "nous " & vbTab, _
            "vous " & vbTab, "ils, elles " & vbTab}

        Dim i As Integer
        Dim ligne As String = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                ligne = ligne & pronominterieure(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            Next
        Else
            For i = 0 To 2
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(3) & vbTab & verbeauxilaire(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                ligne = ligne & pronomauxilaire(i) & vbTab & verbeauxilaire(i) & participe.Text & "s" & vbCrLf
            Next
            ligne = ligne & pronomauxilaire(7) & vbTab & verbeauxilaire(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = ligne
        Dim pos As Integer = 1
        Dim longueur As Integer

        If derniereL <> "*" Then
            For i = 0 To 5
                pos = InStr(pos + 1, Conjugaison.Text, terminaison(i), CompareMethod.Binary)
                longueur = terminaison(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                pos = InStr(pos + 1, Conjugaison.Text, verbeauxilaire(i), CompareMethod.Binary)
                longueur = verbeauxilaire(i).Length

                Conjugaison.Select(pos - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim verbe As String
        verbe = Verbes.SelectedItem.ToString
        ' The selected string is stored in Aconjuguer so that the Activated handler can rebuild
        ' the same fields later.
        Aconjuguer = verbe

        ' The entry must be non-empty, because Substring with a start of -1 throws.
        derniereL = verbe.Substring(Len(verbe) - 1, 1)
        If derniereL = "*" Then
            ' Removing the trailing "*" leaves only the infinitive on screen; the marker survives
            ' in derniereL.
            infinitif.Text = verbe.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = verbe
        End If
        ' The radical is the infinitive minus its last four letters ("enir"). Example: "devenir*"
        ' gives infinitif "devenir" and radical "dev". An infinitive shorter than four characters
        ' makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)

        ' The participle is the radical plus "enu", so "dev" becomes "devenu". The compound tenses
        ' add the agreement endings to it.
        participe.Text = radical.Text & "enu"
        ' This reads the first letter of the infinitive, not of the radical, although for these
        ' verbs they start alike.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Repeats the derivation from Aconjuguer each time the form becomes active, so the fields
    ''' match the current verb before any tense button is used. Aconjuguer must therefore hold a
    ''' non-empty verb string when the form is shown.
    ''' </summary>
    Private Sub TroisiemeVenir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim verbe As String = Aconjuguer
        derniereL = verbe.Substring(Len(verbe) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = verbe.Substring(0, Aconjuguer.Length - 1)
        Else
            infinitif.Text = verbe
        End If

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "enu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' My.Forms gives the default instance of TroisiemeVenirS, creating it if none exists, and
        ' shows it without blocking this form.
        My.Forms.TroisiemeVenirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The default TroisiemeVenirS instance is closed first so it does not stay open after this
        ' form closes.
        My.Forms.TroisiemeVenirS.Close()
        Me.Close()
    End Sub
End Class
