''' <summary>
''' Builds subjunctive and conditional tables for a first-group verb in a rich text box, with one
''' click handler per tense. Selecting a verb in the list, or activating the form, fills the
''' infinitive, radical and participle labels and the premiereL field, which every handler then
''' reads. Simple-tense handlers join a pronoun, the radical and a fixed-width ending on each line,
''' then color each ending red by counting back from each line feed. Compound-tense handlers join a
''' pronoun, an auxiliary and the participle, then color each auxiliary blue by searching for it
''' line by line.
''' </summary>
Public Class PremierGroupeElerS

    ''' <summary>
    ''' First letter of the infinitive, set by Verbes_SelectedIndexChanged and by Activated; it is
    ''' compared case-sensitively with six lowercase vowels, so any other first letter, including an
    ''' uppercase one, gets "que je".
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim indice As Integer
        ' Every ending is padded to exactly four characters because the coloring loop below always
        ' selects the four characters before each line feed; "appel" plus "le  " reads "appelle"
        ' followed by two colored spaces.
        Dim terminaison() As String = {"le  ", "les ", "le  ", "ions", "iez ", "lent"}
        ' Index 6 is the elided first person and replaces index 0 only; the tabs pad the shorter
        ' pronouns so the verb column lines up.
        Dim verbeU() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            ' Only the first person elides: for "appeler" premiereL is "a", so line one starts
            ' "que j'" instead of "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Verbe = Verbe + verbeU(6) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            Else
                Verbe = Verbe + verbeU(indice) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            End If
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        j = 1
        While j <> 0
            ' The offsets assume the text read back from the box has one LF per line break. InStr
            ' is 1-based, so an LF at j = 20 gives Select(15, 4), which covers zero-based 15 to
            ' 18, the four characters just before it. InStr returns 0 after the last line, which
            ' ends the loop.
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit While
            Conjugaison.Select(j - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While


    End Sub

   

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim indice As Integer
        ' Each ending is padded to seven characters to match Select(j - 8, 7) below.
        Dim terminaison() As String = {"asse   ", "asses  ", "ât     ", "assions", "assiez ", "assent "}
        Dim verbeU() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Verbe = Verbe + verbeU(6) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            Else
                Verbe = Verbe + verbeU(indice) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            End If
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit While
            ' Same counting back from the line feed as in present_Click, with a width of seven.
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While

    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim indice As Integer
        ' The trailing space keeps a search for "aie " from matching inside "aies " on the next
        ' line; every auxiliary starts with a vowel, so the first person here is always "que j'".
        Dim terminaison() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim verbeU() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            Verbe = Verbe + verbeU(indice) + vbTab + terminaison(indice) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        Dim longueur As Integer
        j = 1
        For indice2 As Integer = 0 To 5
            ' Searching from just past the previous match walks the lines in order, so each
            ' auxiliary is found on its own line even when the same text repeats; j - 1 turns
            ' InStr's 1-based result into Select's zero-based start.
            j = InStr(j + 1, Conjugaison.Text, terminaison(indice2))
            longueur = terminaison(indice2).Length
            Conjugaison.Select(j - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next indice2

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim indice As Integer
        ' The trailing spaces separate "eusse " from "eusses " during the blue search below.
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim verbeU() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            Verbe = Verbe + verbeU(indice) + vbTab + terminaison(indice) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        Dim longueur As Integer
        j = 1
        For indice2 As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaison(indice2))
            longueur = terminaison(indice2).Length
            Conjugaison.Select(j - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next indice2

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim indice As Integer
        ' Each ending is padded to eight characters to match Select(j - 9, 8) below.
        Dim terminaison() As String = {"lerais  ", "lerais  ", "lerait  ", "lerions ", "leriez  ", "leraient"}
        ' These are conditional pronouns without "que"; index 6 is the elided "j'" used only for
        ' the first person.
        Dim verbeU() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Verbe = Verbe + verbeU(6) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            Else
                Verbe = Verbe + verbeU(indice) + vbTab + radical.Text + terminaison(indice) + vbCrLf
            End If

        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, Chr(10))
            If j = 0 Then Exit While
            Conjugaison.Select(j - 9, 8)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim indice As Integer
        ' "aurais " appears for both je and tu; the forward search below finds them one after the
        ' other.
        Dim terminaison() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim verbeU() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            Verbe = Verbe + verbeU(indice) + vbTab + terminaison(indice) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        Dim longueur As Integer
        j = 1
        For indice2 As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaison(indice2))
            longueur = terminaison(indice2).Length
            Conjugaison.Select(j - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next indice2

    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim indice As Integer
        ' Same auxiliary forms as PlusParfait_Click, but the pronouns here have no "que".
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim verbeU() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Verbe As String
        Verbe = ""
        For indice = 0 To 5
            Verbe = Verbe + verbeU(indice) + vbTab + terminaison(indice) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = Verbe
        Dim j As Integer
        Dim longueur As Integer
        j = 1
        For indice2 As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, terminaison(indice2))
            longueur = terminaison(indice2).Length
            Conjugaison.Select(j - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next indice2

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Trim removes only spaces around the list entry.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        ' Storing the choice in AconjuguerG1 lets the Activated handler restore it.
        AconjuguerG1 = infinitif.Text
        ' Drops the last two characters, so "appeler" gives radical "appel" and participle
        ' "appelé"; an infinitive shorter than two characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub PremierGroupeElerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Re-derives every label and premiereL from AconjuguerG1 each time the form is activated,
        ' so the handlers use the current verb even when no list selection happened on this form.
        infinitif.Text = AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes PremierGroupeEler as well as this form.
        PremierGroupeEler.Close()
        Me.Close()
    End Sub
End Class
