''' <summary>
''' Builds six-line French conjugation tables for a verb chosen in the Verbes list and shows them in
''' the rich text box Conjugaison. Selecting a verb, or activating the form, derives radical,
''' participe and premiereL from the infinitive. Every tense button reads those shared values, so
''' one of those two events must run before a button gives meaningful text. Simple tenses append a
''' fixed-width ending to radical and colour that ending red. Compound tenses put an auxiliary form
''' before participe and colour the auxiliary blue.
''' </summary>
Public Class TroisiemeRireS
    ''' <summary>
    ''' First character of the infinitive. When it is one of the listed lowercase vowels or é, the
    ''' first-person singular line uses the elided pronoun at index 6 instead of index 0.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to five characters, so the highlight loop below can select a
        ' fixed width just before each line break.
        Dim terminaisons() As String = New String() {"ie   ", "ies  ", "ie   ", "iions", "iiez ", "ient "}
        Dim pronoms() As String = New String() {"que je " & vbTab + vbTab, "que tu " & vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}
        Dim i, j As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            ' Only the i = 0 line elides. For example, a verb starting with "a" gets "que j' " on
            ' the first line, while the other five lines keep their own pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronoms(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                verbe = verbe & pronoms(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe

        ' The offsets assume the box stores each line break as a single LF. For a line ending in a
        ' five-character ending followed by LF at 1-based position j, the ending occupies 0-based
        ' j - 6 to j - 2, which Select(j - 6, 5) colours. After the sixth break, InStr returns 0
        ' and the loop ends.
        j = 1
        Do While j <> 0
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit Do
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to seven characters, which is why the loop below selects (j -
        ' 8, 7) rather than (j - 6, 5).
        Dim terminaisons() As String = New String() {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim pronoms() As String = New String() {"que je " & vbTab + vbTab, "que tu " & vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}
        Dim i, j As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronoms(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                verbe = verbe & pronoms(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe

        j = 1
        Do While j <> 0
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit Do
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaisons() As String = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' The first pronoun is always the elided "que j'" because each line begins with an
        ' auxiliary form starting with a vowel, so premiereL is not consulted here.
        Dim pronoms() As String = New String() {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}
        Dim i As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            ' Each line is laid out as pronoun, tab, auxiliary form, then participle, so the
            ' coloured part is the auxiliary rather than a suffix.
            verbe = verbe & pronoms(i) & vbTab & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe

        Dim j, k, l As Integer
        ' Each search starts just after the previous match, so the k-th search lands on line k.
        ' InStr returns a 1-based position, hence j - 1 for the 0-based Select, with the length
        ' taken from the matched ending.
        j = 1
        For k = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            l = terminaisons(k).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisons() As String = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = New String() {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}
        Dim i As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            verbe = verbe & pronoms(i) & vbTab & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe

        Dim j, k, l As Integer
        j = 1
        For k = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            l = terminaisons(k).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' The seven-character padding matches the (j - 8, 7) selection below, and the pronouns
        ' carry no "que" for these conditional forms.
        Dim terminaisons() As String = New String() {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        Dim pronoms() As String = New String() {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}
        Dim i, j As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                verbe = verbe & pronoms(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                verbe = verbe & pronoms(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = verbe

        j = 1
        Do While j <> 0
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit Do
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaisons() As String = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        ' Built like Passe, with conditional auxiliary forms and bare pronouns that start with the
        ' elided "j'".
        Dim pronoms() As String = New String() {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim i As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            verbe = verbe & pronoms(i) & vbTab & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe

        Dim j, k, l As Integer
        j = 1
        For k = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            l = terminaisons(k).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaisons() As String = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        ' Uses the same auxiliary forms as PlusParfait but with the bare pronouns of the
        ' conditional buttons.
        Dim pronoms() As String = New String() {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim i As Integer
        Dim verbe As String = ""
        For i = 0 To 5
            verbe = verbe & pronoms(i) & vbTab & terminaisons(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = verbe

        Dim j, k, l As Integer
        j = 1
        For k = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaisons(k))
            l = terminaisons(k).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Worked example: for "rire", Len is 4, so radical becomes Substring(0, 1) = "r",
        ' participe becomes "ri" and premiereL becomes "r". The present button then writes "rie"
        ' on its first line. The infinitive needs at least three characters for Substring to
        ' succeed. Storing it in aconjuguer lets the Activated handler restore this choice.
        infinitif.Text = Verbes.SelectedItem.ToString()
        aconjuguer = infinitif.Text
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeRireS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Repeats the selection handler's derivation from aconjuguer each time the form is
        ' activated, so the fields are filled even when no list selection has happened on this
        ' form.
        infinitif.Text = aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form referenced as TroisiemeRire along with this one.
        TroisiemeRire.Close()
        Me.Close()
    End Sub
End Class
