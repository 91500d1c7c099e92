''' <summary>
''' Shows a chosen verb conjugated in the subjunctive and conditional moods in a rich text box, with
''' each ending or auxiliary colored. Choosing a verb in the list, or activating the form, fills the
''' infinitive, radical and participle boxes and sets premiereL. Each tense button then reads those
''' values and builds six lines, each made of a pronoun, tabs and the verb form. Simple tenses add a
''' fixed-width ending to the radical and color it red. Compound tenses put an auxiliary before the
''' participle and color the auxiliary blue.
''' </summary>
Public Class TroisiemeValoirS
    ''' <summary>
    ''' First letter of the infinitive. When it is a, e, i, o, u or é, the first-person line of the
    ''' simple tenses uses the elided pronoun in pers(6).
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(6)
        ' Endings are padded with spaces to six characters so the coloring loop below can select a
        ' fixed width. With radical va, the first line reads vaille.
        temps(0) = "ille  "
        temps(1) = "illes "
        temps(2) = "ille  "
        temps(3) = "lions "
        temps(4) = "liez  "
        temps(5) = "illent"

        pers(0) = "que je " & vbTab & vbTab
        pers(1) = "que tu " & vbTab & vbTab
        pers(2) = "qu'il, elle, on "
        pers(3) = "que nous " & vbTab
        pers(4) = "que vous " & vbTab
        pers(5) = "qu'ils, elles " & vbTab
        ' Elided first person, used in place of pers(0) only when premiereL is a vowel.
        pers(6) = "que j' " & vbTab & vbTab
        txt = ""
        For compteur = 0 To 5
            ' Only row 0 switches pronoun. For équivaloir, premiereL is é, so the line becomes que
            ' j' équivaille.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                txt = txt & pers(6) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            Else
                txt = txt & pers(compteur) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            End If
        Next
        Conjugaison.Text = txt
        ' The rich text box keeps each line break as a single line feed, so the six characters
        ' just before each line feed are the padded ending. InStr is 1-based and Select is
        ' 0-based, which gives a start of index - 7 for a width of 6.
        index = 1
        While (index <> 0)
            ' Each search starts just past the previous line feed. After the sixth line InStr
            ' returns 0, which ends the loop.
            index = InStr((index + 1), Conjugaison.Text, vbLf)
            If index = 0 Then Exit While
            Conjugaison.Select(index - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(6)
        ' Padded to eight characters to match the width selected below. Radical va gives valusse.
        temps(0) = "lusse   "
        temps(1) = "lusses  "
        temps(2) = "lût     "
        temps(3) = "lussions"
        temps(4) = "lussiez "
        temps(5) = "lussent "

        pers(0) = "que je " & vbTab & vbTab
        pers(1) = "que tu " & vbTab & vbTab
        pers(2) = "qu'il, elle, on "
        pers(3) = "que nous " & vbTab
        pers(4) = "que vous " & vbTab
        pers(5) = "qu'ils, elles " & vbTab
        pers(6) = "que j' " & vbTab & vbTab
        txt = ""
        For compteur = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                txt = txt & pers(6) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            Else
                txt = txt & pers(compteur) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            End If
        Next
        Conjugaison.Text = txt
        index = 1
        While (index <> 0)
            index = InStr((index + 1), Conjugaison.Text, vbLf)
            If index = 0 Then Exit While
            ' Same arithmetic as the present tense, but for eight-character endings: start at
            ' index - 9, length 8.
            Conjugaison.Select(index - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim taille As Integer, txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(5)
        ' Auxiliary forms with a trailing space. Their lengths are measured when coloring, so they
        ' need no padding.
        temps(0) = "aie "
        temps(1) = "aies "
        temps(2) = "ait "
        temps(3) = "ayons "
        temps(4) = "ayez "
        temps(5) = "aient "
        ' The auxiliary starts with a vowel, so the first person is elided here whatever premiereL
        ' holds.
        pers(0) = "que j' " & vbTab & vbTab
        pers(1) = "que tu " & vbTab & vbTab
        pers(2) = "qu'il, elle, on "
        pers(3) = "que nous " & vbTab
        pers(4) = "que vous " & vbTab
        pers(5) = "qu'ils, elles " & vbTab
        txt = ""
        For compteur = 0 To 5
            txt = txt & pers(compteur) & Chr(9) & temps(compteur) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = txt
        index = 1
        ' Each auxiliary is searched for starting just past the previous match, so the k-th search
        ' lands on the k-th line. index - 1 turns InStr's 1-based position into Select's 0-based
        ' start, and taille covers the auxiliary plus its space.
        For compteur = 0 To 5
            index = InStr((index + 1), Conjugaison.Text, temps(compteur))
            taille = Len(temps(compteur))
            Conjugaison.Select(index - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim taille As Integer, txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(5)
        ' Same layout and coloring as the passé. Only the auxiliary forms differ.
        temps(0) = "eusse "
        temps(1) = "eusses "
        temps(2) = "eût "
        temps(3) = "eussions "
        temps(4) = "eussiez "
        temps(5) = "eussent "
        pers(0) = "que j' " & vbTab & vbTab
        pers(1) = "que tu " & vbTab & vbTab
        pers(2) = "qu'il, elle, on "
        pers(3) = "que nous " & vbTab
        pers(4) = "que vous " & vbTab
        pers(5) = "qu'ils, elles " & vbTab
        txt = ""
        For compteur = 0 To 5
            txt = txt & pers(compteur) & Chr(9) & temps(compteur) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = txt
        index = 1
        For compteur = 0 To 5
            index = InStr((index + 1), Conjugaison.Text, temps(compteur))
            taille = Len(temps(compteur))
            Conjugaison.Select(index - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(6)
        ' The radical keeps its a, so va plus udrais gives vaudrais. The endings are padded to
        ' eight for the index - 9 selection below.
        temps(0) = "udrais  "
        temps(1) = "udrais  "
        temps(2) = "udrait  "
        temps(3) = "udrions "
        temps(4) = "udriez  "
        temps(5) = "udraient"

        ' The conditional has no que, so the pronouns stand alone. pers(6) again holds the elided
        ' first person.
        pers(0) = "je " & vbTab & vbTab
        pers(1) = "tu " & vbTab & vbTab
        pers(2) = "il, elle, on "
        pers(3) = "nous " & vbTab
        pers(4) = "vous " & vbTab
        pers(5) = "ils, elles " & vbTab
        pers(6) = "j' " & vbTab & vbTab
        txt = ""
        For compteur = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                txt = txt & pers(6) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            Else
                txt = txt & pers(compteur) & Chr(9) & radical.Text & temps(compteur) & vbCrLf
            End If
        Next
        Conjugaison.Text = txt
        index = 1
        While (index <> 0)
            index = InStr((index + 1), Conjugaison.Text, vbLf)
            If index = 0 Then Exit While
            Conjugaison.Select(index - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim taille As Integer, txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(5)
        temps(0) = "aurais "
        temps(1) = "aurais "
        temps(2) = "aurait "
        temps(3) = "aurions "
        temps(4) = "auriez "
        temps(5) = "auraient "
        ' The first person is elided because every auxiliary here starts with a vowel.
        pers(0) = "j' " & vbTab & vbTab
        pers(1) = "tu " & vbTab & vbTab
        pers(2) = "il, elle, on "
        pers(3) = "nous " & vbTab
        pers(4) = "vous " & vbTab
        pers(5) = "ils, elles " & vbTab
        txt = ""
        For compteur = 0 To 5
            txt = txt & pers(compteur) & Chr(9) & temps(compteur) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = txt
        index = 1
        For compteur = 0 To 5
            index = InStr((index + 1), Conjugaison.Text, temps(compteur))
            taille = Len(temps(compteur))
            Conjugaison.Select(index - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim taille As Integer, txt As String, compteur, index As Integer
        Dim temps() As String
        Dim pers() As String
        ReDim temps(5)
        ReDim pers(5)
        ' Reuses the pluperfect subjunctive auxiliaries, but with bare pronouns.
        temps(0) = "eusse "
        temps(1) = "eusses "
        temps(2) = "eût "
        temps(3) = "eussions "
        temps(4) = "eussiez "
        temps(5) = "eussent "
        pers(0) = "j' " & vbTab & vbTab
        pers(1) = "tu " & vbTab & vbTab
        pers(2) = "il, elle, on "
        pers(3) = "nous " & vbTab
        pers(4) = "vous " & vbTab
        pers(5) = "ils, elles " & vbTab
        txt = ""
        For compteur = 0 To 5
            txt = txt & pers(compteur) & Chr(9) & temps(compteur) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = txt
        index = 1
        For compteur = 0 To 5
            index = InStr((index + 1), Conjugaison.Text, temps(compteur))
            taille = Len(temps(compteur))
            Conjugaison.Select(index - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Saved so that the Activated handler can restore the same verb when the form regains
        ' focus.
        Aconjuguer = infinitif.Text
        ' Drops the last four characters, so valoir gives va. An infinitive shorter than four
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle is the radical plus lu, for example valu. Every compound tense uses it.
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeValoirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilds the boxes and premiereL from Aconjuguer each time the form is activated. The
        ' same length rule as in the list handler applies.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeValoir form as well as this one.
        TroisiemeValoir.Close()
        Me.Close()
    End Sub
End Class
