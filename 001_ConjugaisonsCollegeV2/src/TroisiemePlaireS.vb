''' <summary>
''' Conjugates a verb by dropping the last four letters of its infinitive to get a stem, then
''' filling a rich text box with six person lines for whichever tense button is clicked and
''' colouring the endings. Choosing a verb from the list, or activating the form, derives the stem,
''' the participle (stem plus "u") and the first letter. Choosing a verb also stores the infinitive
''' in Aconjuguer, which activation reads back. Every tense handler reads these values, so they must
''' be set before a tense button is used. Simple tenses colour the stem's ending red by its position
''' before each line break; compound tenses colour the auxiliary blue by searching for it.
''' </summary>
Public Class TroisiemePlaireS
    ''' <summary>
    ''' First character of the infinitive, used by the simple tenses to choose the elided "que j'"
    ''' or "j'" for the first person; compared only against lowercase a, e, i, o, u and é.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim k As Integer
        Dim x As String
        ' Each ending is padded to exactly seven characters so the colouring loop below can select
        ' a fixed width.
        Dim terminaison() As String = New String(5) {"aise   ", "aises  ", "aise   ", "aisions", "aisiez ", "aisent "}
        Dim pronom() As String = New String(6) {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        x = ""
        For k = 0 To 5
            ' Only the first person is elided, which is why the vowel test is combined with k = 0;
            ' pronom(6) exists solely for this case.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(k) & vbNewLine
            Else
                x = x & pronom(k) & vbTab & radical.Text & terminaison(k) & vbNewLine
            End If
        Next
        Conjugaison.Text = x
        ' Starting at 1 makes the first search begin at position 2; each pass resumes just after
        ' the previous line feed, and InStr returning 0 ends the loop.
        k = 1
        Do While k <> 0
            k = InStr(k + 1, Conjugaison.Text, Chr(10))
            If k = 0 Then Exit Do
            ' InStr is 1-based and Select is 0-based, so the seven characters from k-8 end just
            ' before the line feed at 1-based k. For example, a line feed at position 22 selects
            ' indices 14 to 20, the padded ending. This relies on each line ending in a single
            ' line-feed character in the control's text.
            Conjugaison.Select(k - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim k As Integer
        Dim x As String
        ' Endings are padded to seven characters like the present, so the same offsets apply; the
        ' third person "ût" is shorter and is padded with more spaces.
        Dim terminaison() As String = New String(5) {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        Dim pronom() As String = New String(6) {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        x = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(k) & vbNewLine
            Else
                x = x & pronom(k) & vbTab & radical.Text & terminaison(k) & vbNewLine
            End If
        Next
        Conjugaison.Text = x
        k = 1
        Do While k <> 0
            k = InStr(k + 1, Conjugaison.Text, Chr(10))
            If k = 0 Then Exit Do
            Conjugaison.Select(k - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim k, y, [long] As Integer
        Dim x As String
        ' These auxiliary forms are not padded, so colouring finds them by text search instead of
        ' by fixed offset.
        Dim terminaison() As String = New String(5) {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim pronom() As String = New String(5) {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        x = ""
        For k = 0 To 5
            x = x & pronom(k) & vbTab & terminaison(k) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = x
        k = 1
        y = 0
        Do
            ' Each search starts just after the previous match, so the lines are found in order. A
            ' form repeated on an earlier line is skipped, such as "aurais " for both je and tu in
            ' the conditional past.
            k = InStr(k + 1, Conjugaison.Text, terminaison(y))
            [long] = Len(terminaison(y))
            Conjugaison.Select(k - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop Until y > 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim k, y, [long] As Integer
        Dim x As String
        Dim terminaison() As String = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronom() As String = New String(5) {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        x = ""
        For k = 0 To 5
            x = x & pronom(k) & vbTab & terminaison(k) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = x
        k = 1
        y = 0
        Do
            k = InStr(k + 1, Conjugaison.Text, terminaison(y))
            [long] = Len(terminaison(y))
            Conjugaison.Select(k - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop Until y > 5
    End Sub
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim k As Integer
        Dim x As String
        ' Conditional endings are padded to eight characters ("airaient" being the longest), so
        ' the selection below uses width 8 and starts one position earlier.
        Dim terminaison() As String = New String(5) {"airais  ", "airais  ", "airait  ", "airions ", "airiez  ", "airaient"}
        Dim pronom() As String = New String(6) {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        x = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(k) & vbNewLine
            Else
                x = x & pronom(k) & vbTab & radical.Text & terminaison(k) & vbNewLine
            End If
        Next
        Conjugaison.Text = x
        k = 1
        Do While k <> 0
            k = InStr(k + 1, Conjugaison.Text, Chr(10))
            If k = 0 Then Exit Do
            Conjugaison.Select(k - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim k, y, [long] As Integer
        Dim x As String
        Dim terminaison() As String = New String(5) {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim pronom() As String = New String(5) {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        x = ""
        For k = 0 To 5
            x = x & pronom(k) & vbTab & terminaison(k) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = x
        k = 1
        y = 0
        Do
            ' Without the moving start position, the second "aurais " search would land again on
            ' the first line.
            k = InStr(k + 1, Conjugaison.Text, terminaison(y))
            [long] = Len(terminaison(y))
            Conjugaison.Select(k - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop Until y > 5
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim k, y, [long] As Integer
        Dim x As String
        Dim terminaison() As String = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronom() As String = New String(5) {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        x = ""
        For k = 0 To 5
            x = x & pronom(k) & vbTab & terminaison(k) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = x
        k = 1
        y = 0
        Do
            k = InStr(k + 1, Conjugaison.Text, terminaison(y))
            [long] = Len(terminaison(y))
            Conjugaison.Select(k - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop Until y > 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Removes the last four letters. For example, "plaire" gives stem "pl", participle "plu"
        ' and first letter "p". Infinitives shorter than four characters make Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemePlaireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads from the shared Aconjuguer each time the form gains focus, so a verb chosen
        ' before activation is picked up here.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemePlaire form as well as this one.
        TroisiemePlaire.Close()
        Me.Close()
    End Sub

End Class
