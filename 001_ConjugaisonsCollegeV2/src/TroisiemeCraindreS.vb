''' <summary>
''' Builds French conjugation tables for verbs whose infinitive loses its last four letters to give
''' a stem, and colors the endings or auxiliaries in the Conjugaison box.
''' Verbes_SelectedIndexChanged or the Activated handler must run first: they fill infinitif,
''' radical (infinitive minus four letters), participe (radical plus "nt") and the field premiereL.
''' The four simple-tense handlers join pronoun, radical and a padded ending, then color the last
''' fixed-width slot of each line red. The three compound-tense handlers join pronoun, auxiliary and
''' participe, then find each auxiliary in turn and color it blue.
''' </summary>
Public Class TroisiemeCraindreS
    ''' <summary>
    ''' First letter of the infinitive; the vowel check in the simple-tense handlers reads it to
    ''' choose the elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim vterm2 As String
        Dim i, n As Integer
        Dim pronom2, terminaison2 As String
        Dim t() As String
        Dim p() As String
        ' Endings are padded with spaces to six characters each, so the fixed six-character
        ' selection below always covers the whole ending slot.
        t = New String() {"gne   ", "gnes  ", "gne   ", "gnions", "gniez ", "gnent "}
        ' Index 6 is the elided form, used in place of index 0 only; the tab counts line up the
        ' pronoun column.
        p = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        vterm2 = ""

        For i = 0 To 5
            ' Only lowercase a, e, i, o, u and é count as vowels; any other first letter,
            ' including uppercase, keeps "que je".
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                pronom2 = p(6)
                terminaison2 = t(i)
                ' For "craindre", radical is "crai", so row 0 becomes "que je", tabs, then
                ' "craigne" followed by three pad spaces.
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            Else
                pronom2 = p(i)
                terminaison2 = t(i)
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            End If
        Next i

        Conjugaison.Text = vterm2
        ' Starting at 1 makes the first InStr search begin at position 2; line feeds never sit at
        ' position 1 here.
        n = 1

        While n <> 0

            ' InStr is 1-based, so with the line feed at position n the ending ends at 0-based
            ' index n-2. Select(n - 7, 6) therefore takes the six characters just before it. This
            ' relies on the box storing each line break as a single line feed.
            n = InStr(n + 1, Conjugaison.Text, Chr(10))

            ' No line feed is left after the sixth line, so the loop colors exactly six rows.
            If n = 0 Then
                Exit While
            End If

            Conjugaison.Select(n - 7, 6)
            Conjugaison.SelectionColor = Drawing.Color.Red
        End While
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim vterm2 As String
        Dim i, n As Integer
        Dim pronom2, terminaison2 As String
        Dim t() As String
        Dim p() As String
        ' Padding to nine characters matches the nine-character selection below; "gnissions" needs
        ' no padding.
        t = New String() {"gnisse   ", "gnisses  ", "gnît     ", "gnissions", "gnissiez ", "gnissent "}
        p = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        vterm2 = ""

        For i = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                pronom2 = p(6)
                terminaison2 = t(i)
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            Else
                pronom2 = p(i)
                terminaison2 = t(i)
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            End If
        Next i

        Conjugaison.Text = vterm2
        n = 1

        While n <> 0

            n = InStr(n + 1, Conjugaison.Text, Chr(10))

            If n = 0 Then
                Exit While
            End If

            ' Same arithmetic as the present handler with a nine-character slot: Select(n - 10,
            ' 9).
            Conjugaison.Select(n - 10, 9)
            Conjugaison.SelectionColor = Drawing.Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaison() As String
        Dim vterm2 As String
        Dim i, n, j As Integer
        Dim pronom2 As String
        Dim p() As String
        ' The trailing space on each auxiliary keeps the later InStr from matching "aie" inside
        ' "aies" or "aient".
        terminaison = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No vowel test here: the first-person auxiliary always starts with a vowel, so "que j'"
        ' is fixed.
        p = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        vterm2 = ""

        For i = 0 To 5
            pronom2 = p(i)
            vterm2 = vterm2 & pronom2 & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = vterm2
        n = 1
        For j = 0 To 5
            ' Each search starts just after the previous match, so rows are found in order. The
            ' InStr position minus 1 is the 0-based start passed to Select.
            n = InStr(n + 1, Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(n - 1, i)
            Conjugaison.SelectionColor = Drawing.Color.Blue
        Next j

    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaison() As String
        Dim vterm2 As String
        Dim i, n, j As Integer
        Dim pronom2 As String
        Dim p() As String
        ' Same layout as Passe_Click with the auxiliary's past subjunctive; "eût " with its space
        ' cannot match inside the other forms.
        terminaison = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        p = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        vterm2 = ""

        For i = 0 To 5
            pronom2 = p(i)
            vterm2 = vterm2 & pronom2 & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = vterm2
        n = 1
        For j = 0 To 5
            n = InStr(n + 1, Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(n - 1, i)
            Conjugaison.SelectionColor = Drawing.Color.Blue
        Next j
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim vterm2 As String
        Dim i, n As Integer
        Dim pronom2, terminaison2 As String
        Dim t() As String
        Dim p() As String
        ' Eight-character slots; "ndraient" fills its slot exactly while the others are
        ' space-padded.
        t = New String() {"ndrais  ", "ndrais  ", "ndrait  ", "ndrions ", "ndriez  ", "ndraient"}
        ' Conditional pronouns carry no "que"; index 6 is the elided "j'" for vowel-initial verbs.
        p = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        vterm2 = ""

        For i = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                pronom2 = p(6)
                terminaison2 = t(i)
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            Else
                pronom2 = p(i)
                terminaison2 = t(i)
                vterm2 = vterm2 & pronom2 & vbTab & radical.Text & terminaison2 & vbCrLf
            End If
        Next i

        Conjugaison.Text = vterm2
        n = 1

        While n <> 0

            n = InStr(n + 1, Conjugaison.Text, Chr(10))

            If n = 0 Then
                Exit While
            End If

            ' Eight-character slot ending just before each line feed: Select(n - 9, 8).
            Conjugaison.Select(n - 9, 8)
            Conjugaison.SelectionColor = Drawing.Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaison() As String
        Dim vterm2 As String
        Dim i, n, j As Integer
        Dim pronom2 As String
        Dim p() As String
        ' "aurais " appears twice; because each search starts after the previous match, the second
        ' search lands on the tu row rather than the je row.
        terminaison = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        p = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        vterm2 = ""

        For i = 0 To 5
            pronom2 = p(i)
            vterm2 = vterm2 & pronom2 & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = vterm2
        n = 1
        For j = 0 To 5
            n = InStr(n + 1, Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(n - 1, i)
            Conjugaison.SelectionColor = Drawing.Color.Blue
        Next j
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaison() As String
        Dim vterm2 As String
        Dim i, n, j As Integer
        Dim pronom2 As String
        Dim p() As String
        ' Same auxiliary forms as PlusParfait_Click but with pronouns without "que".
        terminaison = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        p = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        vterm2 = ""

        For i = 0 To 5
            pronom2 = p(i)
            vterm2 = vterm2 & pronom2 & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = vterm2
        n = 1
        For j = 0 To 5
            n = InStr(n + 1, Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(n - 1, i)
            Conjugaison.SelectionColor = Drawing.Color.Blue
        Next j
    End Sub
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Writes the choice to Aconjuguer as well, so the Activated handler later rebuilds the
        ' same verb.
        infinitif.Text = Verbes.SelectedItem.ToString()
        Aconjuguer = infinitif.Text
        ' Drops the last four letters, for example "craindre" (8) gives "crai". An infinitive
        ' shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' "crai" plus "nt" gives the participle "craint" used by every compound tense.
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemeCraindreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the verb from Aconjuguer each time the form gains focus, then recomputes
        ' radical, participe and premiereL exactly as the list handler does.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeCraindre form as well as this one.
        TroisiemeCraindre.Close()
        Me.Close()
    End Sub
End Class
