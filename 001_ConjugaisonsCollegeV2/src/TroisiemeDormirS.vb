''' <summary>
''' Builds French conjugation tables for a verb whose stem is its infinitive minus the last three
''' letters, writing six lines into the Conjugaison box and coloring the inflected part. The stem,
''' the participle (stem plus "mi") and the first letter are refreshed from the shared Aconjuguer
''' value whenever the form is activated, and from the Verbes list when its selection changes. Every
''' tense handler reads these values, so they must be set before a tense button is clicked. Simple
''' tenses append a space-padded ending to the stem and color that ending red. Compound tenses place
''' an auxiliary before the participle and color the auxiliary blue.
''' </summary>
Public Class TroisiemeDormirS

    ''' <summary>
    ''' First letter of the infinitive. The simple-tense handlers compare it with a, e, i, o, u and
    ''' é to decide whether to use the elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim Lapronom(), Lapronom2() As String
        Dim mem As String
        Dim i As Integer
        ' Each ending is padded with spaces to five characters so the coloring loop below can
        ' select a fixed-width block on every line. Example: with the infinitive "dormir" the stem
        ' is "dor", and row 0 ends in "dorme   ".
        Lapronom = New String(5) {"me   ", "mes  ", "me   ", "mions", "miez ", "ment "}
        ' Index 6 holds the elided pronoun and is used only for the first person. The tabs line up
        ' the verb column after pronouns of different lengths.
        Lapronom2 = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        mem = ""
        For i = 0 To 5
            ' Only row 0 can switch to the elided pronoun; every other person always takes its own
            ' entry.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                mem = mem + Lapronom2(6) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            Else
                mem = mem + Lapronom2(i) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            End If

        Next
        Conjugaison.Text = mem
        Dim lig, j As Integer
        j = 1
        Do
            ' InStr is 1-based and returns 0 when no further line feed is found, which ends the
            ' loop after the last line. Starting at j + 1 moves the search past the previous
            ' match.
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            lig = j
            If j = 0 Then Exit Do
            ' Selects the five characters just before the line feed, which is the padded ending.
            ' These offsets fit when each line break reads back as a single line feed character.
            Conjugaison.Select(lig - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim Lapronom(), Lapronom2() As String
        Dim mem As String
        Dim i As Integer
        ' Endings here are padded to eight characters to match the eight-character selection
        ' below.
        Lapronom = New String(5) {"misse   ", "misses  ", "mît     ", "missions", "missiez ", "missent "}
        Lapronom2 = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        mem = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                mem = mem + Lapronom2(6) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            Else
                mem = mem + Lapronom2(i) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            End If
        Next
        Conjugaison.Text = mem
        Dim lig, j As Integer
        j = 1
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            lig = j
            If j = 0 Then Exit Do
            ' Uses the same fixed-width selection as the present tense, widened to eight
            ' characters for the longer endings.
            Conjugaison.Select(lig - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim Gp2(), Gp1() As String
        Dim Mem As String
        Dim i As Integer
        Gp2 = New String(5) {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' The auxiliary always begins with a vowel, so the first person is always the elided "que
        ' j' " and the first letter is not checked.
        Gp1 = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Mem = ""
        For i = 0 To 5
            ' Each line is the pronoun, a tab, the auxiliary with its trailing space, then the
            ' participle. For "dormir", row 0 ends in "aie dormi".
            Mem = Mem + Gp1(i) + vbTab + Gp2(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Mem
        Dim k, l, lig As Integer
        k = 1
        For l = 0 To 5
            ' Each search starts one past the previous hit, so the six auxiliaries are found in
            ' line order. Subtracting one from the 1-based result gives the 0-based start for
            ' Select, and the selected length includes the trailing space.
            k = InStr(k + 1, Conjugaison.Text, Gp2(l))
            lig = Gp2(l).Length
            Conjugaison.Select(k - 1, lig)
            Conjugaison.SelectionColor = Color.Blue
        Next l
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Gp2(), Gp1() As String
        Dim Mem As String
        Dim i As Integer
        ' Same layout and coloring as the passé, using the imperfect subjunctive of the auxiliary.
        Gp2 = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Gp1 = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Mem = ""
        For i = 0 To 5
            Mem = Mem + Gp1(i) + vbTab + Gp2(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Mem
        Dim k, l, lig As Integer
        k = 1
        For l = 0 To 5
            k = InStr(k + 1, Conjugaison.Text, Gp2(l))
            lig = Gp2(l).Length
            Conjugaison.Select(k - 1, lig)
            Conjugaison.SelectionColor = Color.Blue
        Next l
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim Lapronom(), Lapronom2() As String
        Dim mem As String
        Dim i As Integer
        ' Conditional endings, padded to eight characters for the selection in the loop below. The
        ' pronouns here drop "que".
        Lapronom = New String(5) {"mirais  ", "mirais  ", "mirait  ", "mirions ", "miriez  ", "miraient"}
        Lapronom2 = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        mem = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                mem = mem + Lapronom2(6) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            Else
                mem = mem + Lapronom2(i) + vbTab + radical.Text + Lapronom(i) + vbCrLf
            End If

        Next
        Conjugaison.Text = mem
        Dim lig, j As Integer
        j = 1
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            lig = j
            If j = 0 Then Exit Do
            Conjugaison.Select(lig - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim Gp2(), Gp1() As String
        Dim Mem As String
        Dim i As Integer
        ' Same layout and coloring as the compound subjunctive tenses, but the pronouns drop
        ' "que".
        Gp2 = New String(5) {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Gp1 = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mem = ""
        For i = 0 To 5
            Mem = Mem + Gp1(i) + vbTab + Gp2(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Mem
        Dim k, l, lig As Integer
        k = 1
        For l = 0 To 5
            k = InStr(k + 1, Conjugaison.Text, Gp2(l))
            lig = Gp2(l).Length
            Conjugaison.Select(k - 1, lig)
            Conjugaison.SelectionColor = Color.Blue
        Next l
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim Gp2(), Gp1() As String
        Dim Mem As String
        Dim i As Integer
        ' Uses the same auxiliary forms as PlusParfait, but the pronouns drop "que".
        Gp2 = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Gp1 = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Mem = ""
        For i = 0 To 5
            Mem = Mem + Gp1(i) + vbTab + Gp2(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Mem
        Dim k, l, lig As Integer
        k = 1
        For l = 0 To 5
            k = InStr(k + 1, Conjugaison.Text, Gp2(l))
            lig = Gp2(l).Length
            Conjugaison.Select(k - 1, lig)
            Conjugaison.SelectionColor = Color.Blue
        Next l
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the choice in Aconjuguer so that the Activated handler restores it whenever the
        ' form regains focus.
        Aconjuguer = infinitif.Text
        ' The stem drops the last three characters of the infinitive: "dormir" gives "dor", and
        ' the participle then becomes "dormi".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "mi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeDormirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated and rebuilds the stem, participle and first letter
        ' from Aconjuguer, using the same derivation as the list handler.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "mi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeDormir form as well as this one.
        TroisiemeDormir.Close()
        Me.Close()
    End Sub
End Class
