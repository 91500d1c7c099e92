''' <summary>
''' A Windows Form that writes six-person conjugation tables for a first-group verb into the
''' Conjugaison box, covering four subjunctive and three conditional tenses, and colours part of
''' each line. Selecting a verb in Verbes, or activating the form, fills infinitif, radical and
''' participe and sets premiereL; every tense handler then reads these, so one of the two must run
''' before any tense button is used. Simple tenses join pronoun, tab, radical and a padded ending,
''' then colour a fixed width before each line feed red. Compound tenses join pronoun, auxiliary and
''' participle, then colour each auxiliary blue.
''' </summary>
Public Class PremierGroupeEterS
    ''' <summary>
    ''' First character of the infinitive, set by Verbes_SelectedIndexChanged and
    ''' PremierGroupeEterS_Activated; the simple-tense handlers compare it with vowels to pick the
    ''' elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'Présent du subjonctif
        Dim i As Integer
        Dim trait As String
        ' Every ending is padded to four characters, so the colouring pass below can take a fixed
        ' width before each line break.
        Dim terminaison() As String = {"te  ", "tes ", "te  ", "ions", "iez ", "tent"}
        ' The seventh entry, "que j' ", is never indexed by the loop counter; it only replaces
        ' entry 0 when the verb starts with a vowel.
        Dim auxi() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on" & Chr(32), "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        trait = ""
        i = 0
        Do
            ' Only the first person (i = 0) is elided, and only for the six letters listed; with
            ' "jeter" the line stays "que je", and radical "jet" plus "te" gives "jette".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 _
            Then trait = trait & auxi(6) & vbTab & radical.Text & terminaison(i) & vbCrLf _
            Else trait = trait & auxi(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre :couleur variable
        Dim pos As Integer
        pos = 1
        Do While pos <> 0
            ' InStr is 1-based and returns 0 when no further line feed exists, which ends the
            ' loop; starting at pos + 1 moves the search past the previous match.
            pos = InStr(pos + 1, Me.Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit Do
            ' If a line feed is found at position 20, its 0-based index is 19, and Select(15, 4)
            ' colours indices 15 to 18, the four characters just before it.
            Conjugaison.Select(pos - 5, 4)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'imparfait du subjonctif
        Dim i, pos As Integer
        Dim trait As String
        ' Endings are padded to seven characters ("assions" is the longest), matching the width
        ' coloured below; "jet" gives "jetasse" and "jetât".
        Dim terminaison() As String = {"asse   ", "asses  ", "ât     ", "assions", "assiez ", "assent "}
        Dim auxi() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on" & Chr(32), "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        trait = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 _
            Then trait = trait & auxi(6) & vbTab & radical.Text & terminaison(i) & vbCrLf _
            Else trait = trait & auxi(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre :couleur variable
        pos = 1
        ' Same line-feed walk as in present_Click, with the width changed to fit these endings.
        Do While pos <> 0
            pos = InStr(pos + 1, Me.Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit Do
            ' This colours the seven characters just before each LF.
            Conjugaison.Select(pos - 8, 7)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        'subjonctif passé
        Dim i, j, pos As Integer
        Dim trait As String
        Dim terminaison() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' Only six entries: the auxiliary always starts with a vowel, so the first person is
        ' always "que j' " and premiereL is not consulted.
        Dim auxi() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on" & Chr(32), "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        trait = ""
        i = 0
        Do
            trait = trait & auxi(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre :couleur variable
        pos = 1
        j = 0
        Do
            ' Each search starts after the previous match, so auxiliary j is found on line j and
            ' not earlier in the text; pos is the 1-based start of the match.
            pos = InStr(pos + 1, Me.Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            ' pos - 1 turns the 1-based InStr result into the 0-based index Select expects, and
            ' the length includes the trailing space of the auxiliary.
            Conjugaison.Select(pos - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop Until j = 6
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        'subjonctif plus que parfait
        Dim i, j, pos As Integer
        Dim trait As String
        ' Past-subjunctive auxiliaries, coloured the same way as in Passe_Click; "eût" carries its
        ' circumflex so the search must match it exactly.
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim auxi() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on" & Chr(32), "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        trait = ""
        i = 0
        Do
            trait = trait & auxi(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre 
        pos = 1
        j = 0
        Do
            pos = InStr(pos + 1, Me.Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(pos - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop Until j = 6
    End Sub

    ''' <summary>
    ''' Conditional present, built like present_Click but without "que" and with eight-character
    ''' endings.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        'Conditionnel présent
        Dim i As Integer
        Dim trait As String
        ' "teraient" sets the width of eight; shorter endings are padded so Select(pos - 9, 8)
        ' covers the whole ending, e.g. "jet" gives "jetterais".
        Dim terminaison() As String = {"terais  ", "terais  ", "terait  ", "terions ", "teriez  ", "teraient"}
        Dim auxi() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on" & Chr(32), "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        trait = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 _
            Then trait = trait & auxi(6) & vbTab & radical.Text & terminaison(i) & vbCrLf _
            Else trait = trait & auxi(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre :couleur variable
        Dim pos As Integer
        pos = 1
        Do While pos <> 0
            pos = InStr(pos + 1, Me.Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit Do
            Conjugaison.Select(pos - 9, 8)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        'conditionnel passé 1 
        Dim i, j, pos As Integer
        Dim trait As String
        ' Past conditional 1 uses the conditional of the auxiliary, followed by the participle,
        ' e.g. "j' aurais jeté".
        Dim terminaison() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim auxi() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on" & Chr(32), "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        trait = ""
        i = 0
        Do
            trait = trait & auxi(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre
        pos = 1
        j = 0
        Do
            pos = InStr(pos + 1, Me.Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(pos - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop Until j = 6
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        'conditionnel passé 2
        Dim i, j, pos As Integer
        Dim trait As String
        ' Past conditional 2 reuses the pluperfect-subjunctive auxiliary forms without "que".
        Dim terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim auxi() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on" & Chr(32), "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        trait = ""
        i = 0
        Do
            trait = trait & auxi(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i = 6
        Conjugaison.Text = trait

        'code polémique à suivre 
        pos = 1
        j = 0
        Do
            pos = InStr(pos + 1, Me.Conjugaison.Text, terminaison(j))
            i = terminaison(j).Length
            Conjugaison.Select(pos - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop Until j = 6
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The list item is trimmed of spaces and also written to ModulePremierGroupe.AconjuguerG1,
        ' so the Activated handler later restores the same verb.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        ModulePremierGroupe.AconjuguerG1 = infinitif.Text
        ' The radical drops the last two characters (the "er"), so the infinitive needs at least
        ' two characters or Substring throws; "jeter" gives "jet" and participle "jeté".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        ' The first character is taken only after trimming, so leading spaces in the list item do
        ' not affect the vowel test.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Re-reads the shared verb each time the form becomes active and rebuilds the derived fields
    ''' the same way as the list handler.
    ''' </summary>
    Private Sub PremierGroupeEterS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = ModulePremierGroupe.AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Closes PremierGroupeEter as well as this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeEter.Close()
        Me.Close()
    End Sub
End Class
