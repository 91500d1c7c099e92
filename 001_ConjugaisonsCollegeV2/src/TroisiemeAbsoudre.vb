''' <summary>
''' Fills the Conjugaison rich text box with conjugation tables for a verb whose infinitive comes
''' from Aconjuguer or the Verbes list, with one button per tense. Selecting a verb or activating
''' the form derives the radical (the infinitive minus its last four characters), the participle
''' (radical plus "us") and the first letter. Simple tenses append fixed endings to the radical, and
''' compound tenses put an auxiliary form before the participle. After writing the text, each
''' handler recolours part of every line: red for a fixed-width window at the line end in simple
''' tenses, blue for each auxiliary in compound tenses. Every tense handler reads radical, participe
''' or premiereL, so one of the two setup handlers must run first.
''' </summary>
Public Class TroisiemeAbsoudre

    ''' <summary>
    ''' First character of the infinitive, set by the selection and activation handlers. Present,
    ''' imperfect and future read it to choose the elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String

    ''' <summary>
    ''' Pronoun prefixes padded with tabs so that the forms line up in one column; longer pronouns
    ''' get fewer tabs. Indexes 0 to 5 are the six persons, and index 6 is the elided form used in
    ''' place of index 0.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}


    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        ' Every ending is padded with spaces to five characters, so the red highlight below can
        ' use a fixed offset from each line end. With an infinitive such as "absoudre" the radical
        ' is "abso", which gives "absous" and "absolvons".
        Dim terminaisons() As String = {"us   ", "us   ", "ut   ", _
        "lvons", "lvez ", "lvent"}

        Dim conjug As String = ""
        Dim compte As Integer = 0
        Do
            ' Only lowercase vowels and "é" match, because the comparison is case-sensitive. Only
            ' the first person (compte = 0) switches to pronom(6).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                conjug = conjug & pronom(6) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            Else
                conjug = conjug & pronom(compte) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            End If
            compte = compte + 1
        Loop While compte <= 5

        Conjugaison.Text = conjug

        ' Walks through every line feed. InStr is 1-based and returns 0 when nothing more is
        ' found, which ends the loop. Each search starts just after the previous match.
        compte = 1
        While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, Chr(10))
            If compte = 0 Then Exit While
            ' For a line feed at 1-based position p, its 0-based index is p-1, so Select(p-6, 5)
            ' covers the five characters right before the line feed, including the carriage return
            ' of vbCrLf.
            Conjugaison.Select(compte - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click


        ' Endings are padded to seven characters, the length of the longest one, "lvaient", which
        ' matches the Select(compte - 8, 7) window below.
        Dim terminaisons() As String = {"lvais  ", "lvais  ", "lvait  ", _
        "lvions ", "lviez  ", "lvaient"}

        Dim conjug As String = ""
        Dim compte As Integer = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                conjug = conjug & pronom(6) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            Else
                conjug = conjug & pronom(compte) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            End If
            compte = compte + 1
        Loop While compte <= 5

        Conjugaison.Text = conjug

        compte = 1
        While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, Chr(10))
            If compte = 0 Then Exit While
            Conjugaison.Select(compte - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        ' Endings are padded to six characters, the length of "udrons" and "udront", which matches
        ' the Select(compte - 7, 6) window below.
        Dim terminaisons() As String = {"udrai ", "udras ", "udra  ", _
        "udrons", "udrez ", "udront"}

        Dim conjug As String = ""
        Dim compte As Integer = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compte = 0 Then
                conjug = conjug & pronom(6) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            Else
                conjug = conjug & pronom(compte) & Chr(9) & radical.Text & terminaisons(compte) & vbCrLf
            End If
            compte = compte + 1
        Loop While compte <= 5

        Conjugaison.Text = conjug

        compte = 1
        While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, Chr(10))
            If compte = 0 Then Exit While
            Conjugaison.Select(compte - 7, 6)
            Conjugaison.SelectionColor = Color.Red

        End While

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        ' The imperative has three forms (tu, nous, vous) and no pronouns, so lines are only
        ' radical plus ending. The 5-character padding keeps the same offsets as the present
        ' tense.
        Dim terminaisons() As String = {"us   ", "lvons", "lvez "}

        Dim conjug As String = ""
        Dim compte As Integer = 0
        Do
            conjug = conjug & radical.Text & terminaisons(compte) & vbCrLf
            compte = compte + 1
        Loop While compte <= 2

        Conjugaison.Text = conjug

        compte = 1
        While compte <> 0
            compte = InStr(compte + 1, Conjugaison.Text, Chr(10))
            If compte = 0 Then Exit While
            Conjugaison.Select(compte - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Replaces any earlier table with a fixed message instead of forms.
        Conjugaison.Text = ("N'existe pas pour ce verbe")
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        Dim terminaisons() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}

        ' This local array hides the class field. Index 0 is already the elided "j' " because
        ' every auxiliary here starts with a vowel, so no first-letter check is needed.
        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
        "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim conjug As String = ""
        Dim terminaison As Integer
        Dim compte1 As Integer = 0
        Do
            conjug = conjug & pronom(compte1) & Chr(9) & terminaisons(compte1) & participe.Text & vbCrLf
            compte1 = compte1 + 1
        Loop While compte1 <= 5

        Conjugaison.Text = conjug

        ' The search position carries over from one auxiliary to the next, so each one is looked
        ' for only after the previous match. This works only because the lines appear in the same
        ' order as the terminaisons array.
        compte1 = 1

        Dim compte2 As Integer = 0

        Do
            compte1 = InStr(compte1 + 1, Conjugaison.Text, terminaisons(compte2))
            ' The length includes the trailing space, so the blue selection covers the auxiliary
            ' and the space after it.
            terminaison = terminaisons(compte2).Length
            ' InStr gives a 1-based position and Select needs a 0-based index, hence the minus
            ' one.
            Conjugaison.Select(compte1 - 1, terminaison)
            Conjugaison.SelectionColor = Color.Blue
            compte2 = compte2 + 1
        Loop While compte2 <= 5


    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click


        ' Imperfect forms of the auxiliary, each followed by a space so that a search for "avais "
        ' cannot match inside "avait ".
        Dim terminaisons() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}

        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
        "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim conjug As String = ""
        Dim terminaison As Integer
        Dim compte1 As Integer = 0
        Do
            conjug = conjug & pronom(compte1) & Chr(9) & terminaisons(compte1) & participe.Text & vbCrLf
            compte1 = compte1 + 1
        Loop While compte1 <= 5

        Conjugaison.Text = conjug

        compte1 = 1

        Dim compte2 As Integer = 0

        Do
            compte1 = InStr(compte1 + 1, Conjugaison.Text, terminaisons(compte2))
            terminaison = terminaisons(compte2).Length
            Conjugaison.Select(compte1 - 1, terminaison)
            Conjugaison.SelectionColor = Color.Blue
            compte2 = compte2 + 1
        Loop While compte2 <= 5

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        ' Past simple forms of the auxiliary. The highlight loop below searches for them in order,
        ' just as in the passé composé.
        Dim terminaisons() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}

        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
        "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim conjug As String = ""
        Dim terminaison As Integer
        Dim compte1 As Integer = 0
        Do
            conjug = conjug & pronom(compte1) & Chr(9) & terminaisons(compte1) & participe.Text & vbCrLf
            compte1 = compte1 + 1
        Loop While compte1 <= 5

        Conjugaison.Text = conjug

        compte1 = 1

        Dim compte2 As Integer = 0

        Do
            compte1 = InStr(compte1 + 1, Conjugaison.Text, terminaisons(compte2))
            terminaison = terminaisons(compte2).Length
            Conjugaison.Select(compte1 - 1, terminaison)
            Conjugaison.SelectionColor = Color.Blue
            compte2 = compte2 + 1
        Loop While compte2 <= 5

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        ' Future forms of the auxiliary. "aura " ends with a space, so it does not match the
        ' "auras " on the line before.
        Dim terminaisons() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}

        Dim pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
        "vous " & Chr(9), "ils, elles " & Chr(9)}

        Dim conjug As String = ""
        Dim terminaison As Integer
        Dim compte1 As Integer = 0
        Do
            conjug = conjug & pronom(compte1) & Chr(9) & terminaisons(compte1) & participe.Text & vbCrLf
            compte1 = compte1 + 1
        Loop While compte1 <= 5

        Conjugaison.Text = conjug

        compte1 = 1

        Dim compte2 As Integer = 0

        Do
            compte1 = InStr(compte1 + 1, Conjugaison.Text, terminaisons(compte2))
            terminaison = terminaisons(compte2).Length
            Conjugaison.Select(compte1 - 1, terminaison)
            Conjugaison.SelectionColor = Color.Blue
            compte2 = compte2 + 1
        Loop While compte2 <= 5

    End Sub

    ''' <summary>
    ''' Stores the chosen infinitive in Aconjuguer so it persists, then derives the same values as
    ''' the Activated handler.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' The infinitive must have at least four characters, otherwise the Substring length is
        ' negative and throws. For "absoudre", the four characters "udre" are removed.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "us"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeAbsoudre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs every time the form is activated, so a verb placed in Aconjuguer elsewhere is
        ' picked up again and the derived fields are rebuilt.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "us"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeAbsoudreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes this form and also the subjunctive form opened by BtnSubjonctif.
        Me.Close()
        TroisiemeAbsoudreS.Close()
    End Sub

    Private Sub TroisiemeAbsoudre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
