''' <summary>
''' Builds French conjugation tables for an infinitive whose last three characters are cut off to
''' get a radical, and fills the rich text box Conjugaison with them. The infinitive comes either
''' from the shared ModuleTroisiemeGroupe.Aconjuguer value, read whenever the form is activated, or
''' from the Verbes list, which also writes that value back. Both paths derive the radical, the
''' participle and the first letter before any tense button is used. Simple-tense buttons append
''' endings to the radical and color those endings red. Compound-tense buttons put an avoir
''' auxiliary before the participle and color the auxiliary blue.
''' </summary>
Public Class TroisiemeVaincre

    ''' <summary>
    ''' First character of the infinitive. The simple tenses test it to choose the elided "j' " for
    ''' the first person. The test is case-sensitive, so an uppercase vowel does not trigger
    ''' elision.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow the six persons, and index 6 is the elided first-person form. The
    ''' trailing tabs vary so that every pronoun reaches the same column once the extra tab added
    ''' per line is counted.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Each ending is padded with spaces to exactly five characters, because the coloring loop
        ' below selects a fixed width counted back from each line break.
        Dim terminaison() As String = {"cs   ", "cs   ", "c    ", "quons", "quez ", "quent"}
        Dim texte As String = ""
        For i = 0 To 5
            ' Only the first person (i = 0) can switch to pronom(6), and only when the infinitive
            ' starts with one of these six lowercase vowels.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        ' The loop finds each line feed and selects the five characters just before it, which is
        ' the padded ending. For the radical "vain", the first line is "je " + three tabs + "vain"
        ' + "cs   ", so InStr returns 16, and Select(10, 5) starts at the ending's 0-based index.
        ' The offset assumes each line ends with a single line-feed character in the control's
        ' text. InStr returning 0 ends the loop.
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' These endings are padded to seven characters, which matches the Select(i - 8, 7) call
        ' below.
        Dim terminaison() As String = {"quais  ", "quais  ", "quait  ", "quions ", "quiez  ", "quaient"}
        Dim texte As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim terminaison() As String = {"crai ", "cras ", "cra  ", "crons", "crez ", "cront"}
        Dim texte As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        ' The imperative has three persons and no pronouns, so each line is only the radical plus
        ' a five-character ending, colored by the same offset as the present tense.
        Dim terminaison() As String = {"cs   ", "quons", "quez "}
        Dim texte As String = ""
        For i = 0 To 2
            texte = texte & radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        ' These are seven-character endings, selected below with Select(i - 8, 7) like the
        ' imparfait.
        Dim terminaison() As String = {"quis   ", "quis   ", "quit   ", "quîmes ", "quîtes ", "quirent"}
        Dim radicalL, texte As String
        radicalL = radical.Text.Substring(0, Len(radical.Text) - 1)
        texte = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub


    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim aux() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' Every auxiliary of avoir starts with a vowel, so this local pronoun list always uses the
        ' elided "j' " and does not check premiereL.
        Dim pron() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim taille As Integer
        Dim k As Integer
        Dim i As Integer
        texte = ""
        For k = 0 To 5
            texte = texte & pron(k) & vbTab & aux(k) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        ' Each search starts one character after the previous match, so repeated auxiliaries are
        ' matched once per row, in row order. An example is "avais " on the first two rows of the
        ' plus-que-parfait. Select(i - 1, taille) converts InStr's 1-based position to the
        ' control's 0-based index and covers the auxiliary with its trailing space.
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, aux(k))
            taille = aux(k).Length
            Conjugaison.Select(i - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim aux() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pron() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim taille As Integer
        Dim k As Integer
        Dim i As Integer
        texte = ""
        For k = 0 To 5
            texte = texte & pron(k) & vbTab & aux(k) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, aux(k))
            taille = aux(k).Length
            Conjugaison.Select(i - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' "eus " appears on two rows, and the advancing start position in the loop below keeps the
        ' second search from finding the first row again.
        Dim aux() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pron() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim taille As Integer
        Dim k As Integer
        Dim i As Integer
        texte = ""
        For k = 0 To 5
            texte = texte & pron(k) & vbTab & aux(k) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, aux(k))
            taille = aux(k).Length
            Conjugaison.Select(i - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim aux() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pron() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim taille As Integer
        Dim k As Integer
        Dim i As Integer
        texte = ""
        For k = 0 To 5
            texte = texte & pron(k) & vbTab & aux(k) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, aux(k))
            taille = aux(k).Length
            Conjugaison.Select(i - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' The radical drops the last three characters, and the participle adds "cu" back. For
        ' "vaincre", this gives radical "vain" and participle "vaincu". The infinitive must have
        ' at least three characters for Substring to succeed.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Activation reads the infinitive again from the shared module value each time the form gains
    ''' focus. The fields are therefore set before any tense button is clicked, and a verb chosen
    ''' elsewhere is picked up.
    ''' </summary>
    Private Sub TroisiemeVaincre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeVaincreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion subjunctive form is closed first, so it does not stay open after this form
        ' closes.
        TroisiemeVaincreS.Close()
        Me.Close()
    End Sub


End Class
