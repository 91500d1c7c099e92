''' <summary>
''' Shows French conjugation tables in a rich text box, one button per tense, for the infinitive in
''' infinitif, whose last six characters are replaced by each tense's forms. The infinitive comes
''' from the Verbes list or, when the form is activated, from Aconjuguer. Either path derives the
''' stem, the past participle and the first letter, which the tense buttons read later. Simple
''' tenses join pronoun, stem and a padded ending, then color each ending red at a fixed offset
''' before each line feed. Compound tenses join pronoun, auxiliary and participle, then color each
''' auxiliary blue by searching for the auxiliaries in row order.
''' </summary>
Public Class TroisiemeVouloirS
    ''' <summary>
    ''' First character of the infinitive. Simple tenses compare it with a, e, i, o, u and é to
    ''' choose the elided first-person pronoun, so it must be set by Verbes_SelectedIndexChanged or
    ''' the Activated handler before any tense button is clicked.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i, endroit As Integer
        Dim terminaison, pronomS As String()
        ' Endings are space-padded to eight characters so the coloring loop can find each one at a
        ' fixed distance before its line break. With stem 'v', the first line ends in 'veuille'.
        terminaison = {"euille  ", "euilles ", "euille  ", "oulions ", "ouliez  ", "euillent"}
        ' Index 6 is the elided first-person form, and it is used only in place of index 0.
        pronomS = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim newtext As String
        newtext = ""

        For i = 0 To 5
            ' Elision applies only to the first row (i = 0), because the other persons never
            ' elide.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                newtext = newtext & pronomS(6) & vbTab & radical.Text & terminaison(i) & vbCrLf

            Else
                newtext = newtext & pronomS(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If

        Next

        Conjugaison.Text = newtext

        ' Colorier
        endroit = 1
        ' Because endroit starts at 1, the first search begins at position 2. Each later search
        ' starts just past the previous line feed, and the loop stops when InStr returns 0 after
        ' the last line.
        While (endroit <> 0)
            endroit = InStr(endroit + 1, Conjugaison.Text, vbLf)
            If (endroit = 0) Then Exit While
            ' InStr positions are 1-based and Select indexes are 0-based. The offset of 9 and
            ' width of 8 are tied to the eight-character padded ending followed by the CR LF pair.
            Conjugaison.Select(endroit - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i, endroit As Integer
        Dim terminaison, pronomS As String()
        ' Endings are padded to ten characters, the length of 'oulussions', to match the offsets
        ' in the coloring loop below.
        terminaison = {"oulusse   ", "oulusses  ", "oulût     ", "oulussions", "oulussiez ", "oulussent "}
        pronomS = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim newtext As String
        newtext = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                newtext = newtext & pronomS(6) & vbTab & radical.Text & terminaison(i) & vbCrLf

            Else
                newtext = newtext & pronomS(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If

        Next

        Conjugaison.Text = newtext

        ' Colorier
        endroit = 1
        While (endroit <> 0)
            endroit = InStr(endroit + 1, Conjugaison.Text, vbLf)
            If (endroit = 0) Then Exit While
            ' Same scheme as the present subjunctive, but the ten-character endings give offset 11
            ' and width 10.
            Conjugaison.Select(endroit - 11, 10)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Construct text and find length.
        Dim terminaison As String() = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim i, j, Start, longueur As Integer
        Dim newtext As String
        ' No elided variant is needed, since every auxiliary begins with a vowel, so the first
        ' person is always 'que j''.
        Dim pronomS As String() = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        newtext = ""

        For i = 0 To 5
            ' The auxiliary comes before the participle, so only the auxiliary falls inside the
            ' span colored below.
            newtext = newtext & pronomS(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = newtext

        ' Colorier
        Start = 1

        For j = 0 To 5
            ' Each auxiliary is searched from just past the previous match, so the six must appear
            ' in row order. The trailing space in each keeps 'aie ' from matching inside 'aies '.
            Start = InStr(Start + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length
            ' Start - 1 converts the 1-based InStr position to the 0-based index that Select
            ' expects.
            Conjugaison.Select(Start - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next


    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Construct text and find length.
        Dim terminaison As String() = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim i, j, Start, longueur As Integer
        Dim newtext As String
        Dim pronomS As String() = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        newtext = ""

        For i = 0 To 5
            newtext = newtext & pronomS(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = newtext

        ' Colorier
        Start = 1

        For j = 0 To 5
            ' Same ordered search as the past tense; the trailing space keeps 'eusse ' from
            ' matching inside 'eusses '.
            Start = InStr(Start + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length
            Conjugaison.Select(Start - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim i, endroit As Integer
        Dim terminaison, pronomS As String()
        ' Nine-character padding, the length of 'oudraient', pairs with offset 10 and width 9 in
        ' the coloring loop.
        terminaison = {"oudrais  ", "oudrais  ", "oudrait  ", "oudrions ", "oudriez  ", "oudraient"}
        ' Conditional pronouns drop 'que', and index 6 again holds the elided first person.
        pronomS = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        Dim newtext As String
        newtext = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                newtext = newtext & pronomS(6) & vbTab & radical.Text & terminaison(i) & vbCrLf

            Else
                newtext = newtext & pronomS(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If

        Next

        Conjugaison.Text = newtext

        ' Colorier
        endroit = 1
        While (endroit <> 0)
            endroit = InStr(endroit + 1, Conjugaison.Text, vbLf)
            If (endroit = 0) Then Exit While
            Conjugaison.Select(endroit - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Construct text and find length.
        Dim terminaison As String() = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim i, j, Start, longueur As Integer
        Dim newtext As String
        ' Pronouns without 'que', with 'j'' fixed in first place because 'aurais' starts with a
        ' vowel.
        Dim pronomS As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        newtext = ""

        For i = 0 To 5
            newtext = newtext & pronomS(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = newtext

        ' Colorier
        Start = 1

        For j = 0 To 5
            Start = InStr(Start + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length
            Conjugaison.Select(Start - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Construct text and find length.
        Dim terminaison As String() = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim i, j, Start, longueur As Integer
        Dim newtext As String
        ' Same auxiliaries as the pluperfect subjunctive, but with the conditional pronouns that
        ' drop 'que'.
        Dim pronomS As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        newtext = ""

        For i = 0 To 5
            newtext = newtext & pronomS(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = newtext

        ' Colorier
        Start = 1

        For j = 0 To 5
            Start = InStr(Start + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length
            Conjugaison.Select(Start - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the choice in Aconjuguer so the Activated handler restores the same verb when the
        ' form regains focus.
        Aconjuguer = infinitif.Text
        ' Drops the last six characters, so the infinitive must be at least six long. For example,
        ' 'vouloir' (7 characters) gives 'v', and 'v' & 'oulu' gives 'voulu'.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
        participe.Text = radical.Text & "oulu"
        ' Updated here because the tense buttons read premiereL, not the text box.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeVouloirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation and re-derives the same fields as the list handler from
        ' Aconjuguer, which must already hold an infinitive of at least six characters.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
        participe.Text = radical.Text & "oulu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeVouloir form as well before closing this one.
        TroisiemeVouloir.Close()
        Me.Close()
    End Sub
End Class
