''' <summary>
''' Builds six-line conjugation tables for verbs whose infinitive ends in "mettre", writing them
''' into the Conjugaison rich text box and colouring part of each line. Picking a verb in Verbes, or
''' activating the form, derives the radical, the participle and premiereL from the infinitive, and
''' every tense handler reads them afterwards. The simple-tense handlers join pronoun, radical and a
''' fixed-width ending, then colour each ending red by its offset from the line break. The
''' compound-tense handlers join pronoun, an auxiliary form and the participle, then find each
''' auxiliary by text search and colour it blue.
''' </summary>
Public Class TroisiemeMettreS
    ''' <summary>
    ''' First character of the infinitive. When it is a lowercase vowel or "é", the first-person
    ''' line uses the elided pronoun at index 6 of S2 instead of index 0.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim S1, S2 As String()
        ' Each ending is padded to exactly 7 characters, so every line ends with the ending
        ' followed by the line break; the red-highlighting loop below depends on this width.
        S1 = New String() {"ette   ", "ettes  ", "ette   ", "ettions", "ettiez ", "ettent "}
        ' Index 6 holds the elided form and is only used for c = 0; the tabs keep the verb column
        ' aligned.
        S2 = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}

        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1

        Do
            ' For "admettre" the first line becomes "que j'" plus tabs and "admette   ", while
            ' "promettre" keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                Nexo = Nexo & S2(6) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            Else
                Nexo = Nexo & S2(c) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            End If
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        Do
            ' InStr is 1-based, and starting at a + 1 moves past the previous line feed; 0 means
            ' none is left, which ends the loop after the sixth line.
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then
                Exit Do
            End If
            ' Select takes a 0-based start, so Select(a - 8, 7) covers the seven characters just
            ' before the line feed at a, which is the padded ending when the box holds each line
            ' break as a single line feed.
            Conjugaison.Select(a - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim S1, S2 As String()
        ' Same 7-character padding as the present tense ("ît" plus five spaces), so the
        ' highlighting code can stay identical.
        S1 = New String() {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        S2 = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}

        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                Nexo = Nexo & S2(6) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            Else
                Nexo = Nexo & S2(c) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            End If
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        Do
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then
                Exit Do
            End If
            Conjugaison.Select(a - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim S1, S2 As String()
        ' Auxiliary forms vary in length, so they are located by search rather than by a fixed
        ' offset; the trailing space keeps "aie " from matching inside "aies ".
        S1 = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No elided entry is needed, because every auxiliary begins with a vowel and the first
        ' line always uses "que j'".
        S2 = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1
        Dim verte As Integer
        Do
            Nexo = Nexo & S2(c) & Chr(9) & S1(c) & participe.Text & Chr(13) & Chr(10)
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        c = 0
        Do
            ' The search starts just after the previous match, so the six auxiliaries are found in
            ' line order, one per line.
            a = InStr(a + 1, Conjugaison.Text, S1(c))
            ' The length includes the trailing space, so the blue run stops right before the
            ' participle.
            verte = S1(c).Length - 0
            Conjugaison.Select(a - 1, verte)
            Conjugaison.SelectionColor = Color.Blue
            c = c + 1
        Loop While c <= 5
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim S1, S2 As String()
        ' The trailing spaces keep "eusse " from matching inside "eusses ", and "eussions " and
        ' "eussiez " apart in the same way.
        S1 = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        S2 = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1
        Dim verte As Integer
        Do
            Nexo = Nexo & S2(c) & Chr(9) & S1(c) & participe.Text & Chr(13) & Chr(10)
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        c = 0
        Do
            a = InStr(a + 1, Conjugaison.Text, S1(c))
            verte = S1(c).Length - 0
            Conjugaison.Select(a - 1, verte)
            Conjugaison.SelectionColor = Color.Blue
            c = c + 1
        Loop While c <= 5
    End Sub
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim S1, S2 As String()
        ' Endings are padded to 9 characters, the length of "ettraient", so the highlight below
        ' uses a width of 9 and an offset of 10.
        S1 = New String() {"ettrais  ", "ettrais  ", "ettrait  ", "ettrions ", "ettriez  ", "ettraient"}
        S2 = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                Nexo = Nexo & S2(6) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            Else
                Nexo = Nexo & S2(c) & Chr(9) & radical.Text & S1(c) & Chr(13) & Chr(10)
            End If
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        a = 1
        Do
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then
                Exit Do
            End If
            ' Same rule as the 7-character case: the nine characters just before each line feed
            ' are the ending.
            Conjugaison.Select(a - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim S1, S2 As String()
        S1 = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        S2 = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1
        Dim verte As Integer
        Do
            Nexo = Nexo & S2(c) & Chr(9) & S1(c) & participe.Text & Chr(13) & Chr(10)
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        c = 0
        Do
            a = InStr(a + 1, Conjugaison.Text, S1(c))
            verte = S1(c).Length - 0
            Conjugaison.Select(a - 1, verte)
            Conjugaison.SelectionColor = Color.Blue
            c = c + 1
        Loop While c <= 5
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim S1, S2 As String()
        ' Same auxiliaries as PlusParfait but without "que", because these are conditional forms.
        S1 = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        S2 = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Nexo As String = ""
        Dim c As Integer = 0
        Dim a As Integer = 1
        Dim verte As Integer
        Do
            Nexo = Nexo & S2(c) & Chr(9) & S1(c) & participe.Text & Chr(13) & Chr(10)
            c = c + 1
        Loop While c <= 5
        Conjugaison.Text = Nexo
        c = 0
        Do
            a = InStr(a + 1, Conjugaison.Text, S1(c))
            verte = S1(c).Length - 0
            Conjugaison.Select(a - 1, verte)
            Conjugaison.SelectionColor = Color.Blue
            c = c + 1
        Loop While c <= 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer keeps the chosen infinitive so the Activated handler can restore it.
        Aconjuguer = infinitif.Text
        ' Dropping the last five characters leaves the stem before "ettre": "promettre" (9
        ' characters) gives "prom" and "mettre" gives "m". Infinitives shorter than five
        ' characters make Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' The participle is stem plus "is", so "prom" gives "promis".
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeMettreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Rebuilds the same derived values from Aconjuguer each time the form gains focus, so they
        ' follow a verb chosen elsewhere.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeMettre form together with this one.
        TroisiemeMettre.Close()
        Me.Close()
    End Sub
End Class
