''' <summary>
''' Shows French conjugation tables for a verb whose infinitive comes from the Verbes list or from
''' the shared Aconjuguer value, built from its radical (the infinitive minus its last two letters)
''' and its participle (the radical plus "i"). The two setup handlers fill radical, participe and
''' premiereL, and every tense button reads them, so one of the setup handlers must run before any
''' tense is shown. The simple tenses append padded endings to the radical and color them red. The
''' compound tenses put an auxiliary before the participle and color it blue.
''' </summary>
Public Class TroisiemeCueillirS
    ''' <summary>
    ''' First letter of the infinitive, set by the two setup handlers; a vowel makes the first row
    ''' use the elided "j'" form.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim a As Integer
        Dim T As String
        ' Each ending is padded with spaces to four characters, so the coloring loop below can
        ' select a fixed width on every line.
        Dim chaine1() As String = New String() {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        ' Index 6 is the elided first person, used in place of index 0 only for verbs that start
        ' with a vowel.
        Dim chainep() As String = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab} '#modif
        T = ""
        For a = 0 To 5
            ' The vowel test covers a, e, i, o, u and é, and applies only to the first row (a =
            ' 0).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And a = 0 Then
                T = T & chainep(6) & vbTab & radical.Text & chaine1(a) & vbCrLf
            Else
                T = T & chainep(a) & vbTab & radical.Text & chaine1(a) & vbCrLf
            End If
        Next
        Conjugaison.Text = T
        ' Starts at 1 so that the first InStr call searches from position 2, and so that the While
        ' test passes once before the first search.
        a = 1

        While (a <> 0)
            ' Finds the 1-based position of the next line feed; the loop ends when InStr returns 0
            ' after the sixth line.
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If (a = 0) Then Exit While
            ' Counts back from the line feed over the four padded ending characters; for example,
            ' a line feed at position 20 gives Select(15, 4).
            Conjugaison.Select(a - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim a As Integer
        Dim chaine1 As String() = New String() {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim chainep As String() = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab} '#modif
        Dim T As String
        T = ""
        For a = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And a = 0 Then
                T = T & chainep(6) & vbTab & radical.Text & chaine1(a) & vbCrLf
            Else
                T = T & chainep(a) & vbTab & radical.Text & chaine1(a) & vbCrLf
            End If
        Next

        Conjugaison.Text = T
        a = 1

        While (a <> 0)
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If (a = 0) Then Exit While
            ' Same scheme with width 7, which matches the seven-character length of every padded
            ' ending in this tense.
            Conjugaison.Select(a - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Each auxiliary keeps a trailing space, so its selected length covers the word plus one
        ' space.
        Dim auxil() As String = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}

        Dim chainep() As String = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim T As String
        Dim i As Integer
        T = ""
        For i = 0 To 5

            ' The first row always uses "j'" here because every auxiliary in this array begins
            ' with a vowel.
            T = T & chainep(i) & vbTab & auxil(i) & participe.Text & vbCrLf

        Next

        Conjugaison.Text = T
        Dim b, l As Integer
        Dim a As Integer = 1

        For l = 0 To 5

            ' Each search starts just after the previous match, so repeated forms such as the two
            ' "aurais " rows in PasseC1 color successive lines rather than the same one.
            a = InStr(a + 1, Conjugaison.Text, auxil(l))
            b = auxil(l).Length
            ' Subtracts 1 to turn InStr's 1-based position into the 0-based start that Select
            ' expects.
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxil() As String = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim chainep() As String = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim T As String
        Dim i As Integer
        T = ""
        For i = 0 To 5

            T = T & chainep(i) & vbTab & auxil(i) & participe.Text & vbCrLf

        Next

        Conjugaison.Text = T
        Dim b, l As Integer
        Dim a As Integer = 1

        For l = 0 To 5

            a = InStr(a + 1, Conjugaison.Text, auxil(l))
            b = auxil(l).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim a As Integer
        Dim T As String
        ' Padded to seven characters to match the width of "eraient", which is what the Select(a -
        ' 8, 7) call below relies on.
        Dim chaine1() As String = New String() {"erais  ", "erais  ", "erait  ", "erions ", "eriez  ", "eraient"}
        Dim chainep() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab} '#modif
        T = ""
        For a = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And a = 0 Then
                T = T & chainep(6) & vbTab & radical.Text & chaine1(a) & vbCrLf
            Else
                T = T & chainep(a) & vbTab & radical.Text & chaine1(a) & vbCrLf
            End If
        Next
        Conjugaison.Text = T
        a = 1

        While (a <> 0)
            a = InStr(a + 1, Conjugaison.Text, vbLf)
            If (a = 0) Then Exit While
            Conjugaison.Select(a - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Tu and je share "aurais "; the forward search in the coloring loop depends on this
        ' array's order to tell the two rows apart.
        Dim auxil() As String = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}

        Dim chainep() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim T As String
        Dim i As Integer
        T = ""
        For i = 0 To 5

            T = T & chainep(i) & vbTab & auxil(i) & participe.Text & vbCrLf

        Next

        Conjugaison.Text = T
        Dim b, l As Integer
        Dim a As Integer = 1

        For l = 0 To 5

            a = InStr(a + 1, Conjugaison.Text, auxil(l))
            b = auxil(l).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim auxil() As String = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim chainep() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim T As String
        Dim i As Integer
        T = ""
        For i = 0 To 5

            T = T & chainep(i) & vbTab & auxil(i) & participe.Text & vbCrLf

        Next

        Conjugaison.Text = T
        Dim b, l As Integer
        Dim a As Integer = 1

        For l = 0 To 5

            a = InStr(a + 1, Conjugaison.Text, auxil(l))
            b = auxil(l).Length
            Conjugaison.Select(a - 1, b)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Also writes the chosen verb back to Aconjuguer, so the Activated handler shows the same
        ' verb when the form is activated again.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the two-letter infinitive ending, for example "cueillir" gives "cueill" and then
        ' the participle "cueilli"; an infinitive shorter than two characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub TroisiemeCueillirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the verb from the shared Aconjuguer value each time the form is activated, with
        ' the same derivations as the list handler.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeCueillir form as well as this one.
        TroisiemeCueillir.Close()
        Me.Close()
    End Sub
End Class
