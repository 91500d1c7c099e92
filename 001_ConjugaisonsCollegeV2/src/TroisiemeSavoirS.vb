''' <summary>
''' Windows form that shows French subjunctive and conditional conjugation tables for one infinitive
''' and colours the varying part of each line. On load, the infinitive is split into a radical, a
''' participle and a first letter, which are kept in the text boxes and the premiereL field. Each
''' tense button then builds six lines into Conjugaison. Simple tenses append a padded ending to the
''' radical and colour it red by counting back from each line feed. Compound tenses put an auxiliary
''' before the participle and colour it blue by searching for it. Button1 closes TroisiemeSavoir and
''' then this form.
''' </summary>
Public Class TroisiemeSavoirS
    ''' <summary>
    ''' First character of the infinitive, set on load and read by the simple-tense buttons to
    ''' choose an elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to exactly 7 characters, so the highlight loop below can colour a
        ' fixed width.
        Dim terminaison() As String = {"ache   ", "aches  ", "ache   ", "achions", "achiez ", "achent "}
        Dim tabPronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            ' Only the first person is elided, and only when premiereL is one of these six
            ' lowercase letters. The seventh pronoun, at index 6, replaces index 0.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                s = s & tabPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                s = s & tabPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer

        ' NbL is the 1-based position of the next line feed, so NbL - 1 is its 0-based index and
        ' NbL - NbC - 1 starts the 7 characters just before it. For example, a line feed found at
        ' position 30 selects characters 22 to 28. Each search starts after the previous line
        ' feed, and the loop stops when InStr returns 0.
        Do
            NbL = InStr(i + 1, Conjugaison.Text, vbLf)
            If NbL = 0 Then Exit Do ' Arrêt si tout traité
            NbC = 7
            Conjugaison.Select(NbL - NbC - 1, NbC)
            Conjugaison.SelectionColor = Color.Red
            i = NbL

        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Padded to 7 characters like the present endings, so "ût" carries five trailing spaces.
        Dim terminaison() As String = {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        Dim tabPronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                s = s & tabPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                s = s & tabPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer

        Do
            NbL = InStr(i + 1, Conjugaison.Text, vbLf)
            If NbL = 0 Then Exit Do ' Arrêt si tout traité
            NbC = 7
            Conjugaison.Select(NbL - NbC - 1, NbC)
            Conjugaison.SelectionColor = Color.Red
            i = NbL
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Compound tense: the radical is unused, and each line is pronoun, auxiliary, then
        ' participle. The first pronoun is always the elided form here.
        Dim terminaison() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim tabPronoms() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            s = s & tabPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer
        Dim j As Integer

        ' Each auxiliary is searched for from just after the previous match, so the six searches
        ' move down the lines in order. NbL - 1 turns the 1-based InStr result into the 0-based
        ' start that Select expects.
        For j = 0 To 5
            NbL = InStr(i + 1, Conjugaison.Text, terminaison(j))
            NbC = terminaison(j).Length
            Conjugaison.Select(NbL - 1, NbC)
            Conjugaison.SelectionColor = Color.Blue
            i = NbL
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim tabPronoms() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            s = s & tabPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer
        Dim j As Integer

        For j = 0 To 5
            NbL = InStr(i + 1, Conjugaison.Text, terminaison(j))
            NbC = terminaison(j).Length
            Conjugaison.Select(NbL - 1, NbC)
            Conjugaison.SelectionColor = Color.Blue
            i = NbL
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Padded to 8 characters, the length of "auraient", which is why NbC is 8 below rather
        ' than 7.
        Dim terminaison() As String = {"aurais  ", "aurais  ", "aurait  ", "aurions ", "auriez  ", "auraient"}
        Dim tabPronoms() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                s = s & tabPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                s = s & tabPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer

        Do
            NbL = InStr(i + 1, Conjugaison.Text, vbLf)
            If NbL = 0 Then Exit Do ' Arrêt si tout traité
            NbC = 8
            Conjugaison.Select(NbL - NbC - 1, NbC)
            Conjugaison.SelectionColor = Color.Red
            i = NbL

        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaison() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim tabPronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            s = s & tabPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer
        Dim j As Integer

        ' Starting each search after the previous match matters here: "aurais " appears on both of
        ' the first two lines, and the second search must land on the "tu" line.
        For j = 0 To 5
            NbL = InStr(i + 1, Conjugaison.Text, terminaison(j))
            NbC = terminaison(j).Length
            Conjugaison.Select(NbL - 1, NbC)
            Conjugaison.SelectionColor = Color.Blue
            i = NbL
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim tabPronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim s As String
        s = ""

        Dim i As Integer
        For i = 0 To 5
            s = s & tabPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = s

        i = 1
        Dim NbL As Integer
        Dim NbC As Integer
        Dim j As Integer

        For j = 0 To 5
            NbL = InStr(i + 1, Conjugaison.Text, terminaison(j))
            NbC = terminaison(j).Length
            Conjugaison.Select(NbL - 1, NbC)
            Conjugaison.SelectionColor = Color.Blue
            i = NbL
        Next
    End Sub

    Private Sub TroisiemeSavoirS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The last five characters of the infinitive are dropped to get the radical; a 9-character
        ' infinitive gives a 4-character radical. An infinitive shorter than five characters makes
        ' Substring throw.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)

        ' The participle is built as the radical plus "u", and the compound-tense buttons append
        ' it after the auxiliary.
        participe.Text = radical.Text + "u"


        ' Only the first character is kept, and the comparisons in the simple-tense buttons match
        ' it exactly as written.
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeSavoir form first, then this one.
        TroisiemeSavoir.Close()
        Me.Close()
    End Sub
End Class
