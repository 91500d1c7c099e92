''' <summary>
''' Builds a conjugation table for the French verb picked in the Verbes list and shows it in the
''' Conjugaison rich text box, one line per person, with the ending or auxiliary colored. The
''' selection handler and the Activated handler derive radical, participe and premiereL from the
''' infinitive, and every tense button reads those, so one of them must have run before a tense is
''' clicked. The simple-tense buttons append padded endings to radical and color each ending red.
''' The compound-tense buttons put an auxiliary form before participe and color the auxiliary blue.
''' Aconjuguer carries the infinitive between the selection handler and the Activated handler.
''' </summary>
Public Class TroisiemeEcrireS
    ''' <summary>
    ''' First character of the infinitive; it is compared with lowercase vowels and "é" to decide
    ''' whether the first person is elided.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim temps(5) As String
        Dim Pers(6) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut As Integer

        ' Tabs pad each person label so the verb forms line up in one column; Pers(6) is the
        ' elided variant, used only for the first person.
        Pers(0) = "que je " & Chr(9) & Chr(9)
        Pers(1) = "que tu " & Chr(9) & Chr(9)
        Pers(2) = "qu'il, elle, on "
        Pers(3) = "que nous " & Chr(9)
        Pers(4) = "que vous " & Chr(9)
        Pers(5) = "qu'ils, elles " & Chr(9)
        Pers(6) = "que j' " & Chr(9) & Chr(9)

        ' Each ending is padded with spaces to exactly 5 characters, because the coloring loop
        ' below selects a fixed width before each line break.
        temps(0) = "ve   "
        temps(1) = "ves  "
        temps(2) = "ve   "
        temps(3) = "vions"
        temps(4) = "viez "
        temps(5) = "vent "

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Fin = Chaine & Pers(6) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            Else
                Fin = Chaine & Pers(i) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            End If
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        Do
            ' The offset assumes each line ends in a single LF in the control's text, so the
            ' padded ending is the 5 characters just before it: with the LF at 1-based position P,
            ' Select starts at 0-based P-6. The loop ends when InStr returns 0 after the last
            ' line.
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, Chr(10))
            If PositionSaut = 0 Then Exit Do
            Conjugaison.Select(PositionSaut - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim temps(5) As String
        Dim Pers(6) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut As Integer

        Pers(0) = "que je " & Chr(9) & Chr(9)
        Pers(1) = "que tu " & Chr(9) & Chr(9)
        Pers(2) = "qu'il, elle, on "
        Pers(3) = "que nous " & Chr(9)
        Pers(4) = "que vous " & Chr(9)
        Pers(5) = "qu'ils, elles " & Chr(9)
        Pers(6) = "que j' " & Chr(9) & Chr(9)

        ' These endings are padded to 8 characters, matching the Select(PositionSaut - 9, 8) width
        ' below.
        temps(0) = "visse   "
        temps(1) = "visses  "
        temps(2) = "vît     "
        temps(3) = "vissions"
        temps(4) = "vissiez "
        temps(5) = "vissent "

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Fin = Chaine & Pers(6) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            Else
                Fin = Chaine & Pers(i) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            End If
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        Do
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, Chr(10))
            If PositionSaut = 0 Then Exit Do
            ' Same arithmetic as the present tense, but over the 8-character endings.
            Conjugaison.Select(PositionSaut - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim temps(5) As String
        Dim Pers(5) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut, LgAuxi As Integer

        ' No elided variant is needed here, because every auxiliary starts with a vowel, so the
        ' first person is always "que j'".
        Pers(0) = "que j' " & Chr(9) & Chr(9)
        Pers(1) = "que tu " & Chr(9) & Chr(9)
        Pers(2) = "qu'il, elle, on "
        Pers(3) = "que nous " & Chr(9)
        Pers(4) = "que vous " & Chr(9)
        Pers(5) = "qu'ils, elles " & Chr(9)

        ' The trailing space in each auxiliary separates it from participe; these forms are not
        ' padded because they are located by search rather than by fixed offset.
        temps(0) = "aie "
        temps(1) = "aies "
        temps(2) = "ait "
        temps(3) = "ayons "
        temps(4) = "ayez "
        temps(5) = "aient "

        For i = 0 To 5
            Fin = Chaine & Pers(i) & Chr(9) & temps(i) & participe.Text & Chr(13) & Chr(10)
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        For i = 0 To 5
            ' Each search starts just past the previous match, so repeated forms (such as "aurais
            ' " on two lines in PasseC1) find the occurrence on the correct line. Subtracting 1
            ' turns InStr's 1-based result into the 0-based start that Select expects.
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, temps(i))
            LgAuxi = temps(i).Length
            Conjugaison.Select(PositionSaut - 1, LgAuxi)
            Conjugaison.SelectionColor = Color.Blue
        Next i

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim temps(5) As String
        Dim Pers(5) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut, LgAuxi As Integer

        Pers(0) = "que j' " & Chr(9) & Chr(9)
        Pers(1) = "que tu " & Chr(9) & Chr(9)
        Pers(2) = "qu'il, elle, on "
        Pers(3) = "que nous " & Chr(9)
        Pers(4) = "que vous " & Chr(9)
        Pers(5) = "qu'ils, elles " & Chr(9)

        temps(0) = "eusse "
        temps(1) = "eusses "
        temps(2) = "eût "
        temps(3) = "eussions "
        temps(4) = "eussiez "
        temps(5) = "eussent "

        For i = 0 To 5
            Fin = Chaine & Pers(i) & Chr(9) & temps(i) & participe.Text & Chr(13) & Chr(10)
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        For i = 0 To 5
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, temps(i))
            LgAuxi = temps(i).Length
            Conjugaison.Select(PositionSaut - 1, LgAuxi)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim temps(5) As String
        Dim Pers(6) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut As Integer

        Pers(0) = "je " & Chr(9) & Chr(9)
        Pers(1) = "tu " & Chr(9) & Chr(9)
        Pers(2) = "il, elle, on "
        Pers(3) = "nous " & Chr(9)
        Pers(4) = "vous " & Chr(9)
        Pers(5) = "ils, elles " & Chr(9)
        Pers(6) = "j' " & Chr(9) & Chr(9)

        ' Padded to 6 characters, the length of "raient", to match Select(PositionSaut - 7, 6)
        ' below.
        temps(0) = "rais  "
        temps(1) = "rais  "
        temps(2) = "rait  "
        temps(3) = "rions "
        temps(4) = "riez  "
        temps(5) = "raient"

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Fin = Chaine & Pers(6) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            Else
                Fin = Chaine & Pers(i) & Chr(9) & radical.Text & temps(i) & Chr(13) & Chr(10)
            End If
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        Do
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, Chr(10))
            If PositionSaut = 0 Then Exit Do
            ' With the LF at 1-based position P, the 6-character ending starts at 0-based P-7.
            Conjugaison.Select(PositionSaut - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim temps(5) As String
        Dim Pers(5) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut, LgAuxi As Integer

        ' These labels are the same as in the subjunctive compound tenses but without "que".
        Pers(0) = "j' " & Chr(9) & Chr(9)
        Pers(1) = "tu " & Chr(9) & Chr(9)
        Pers(2) = "il, elle, on "
        Pers(3) = "nous " & Chr(9)
        Pers(4) = "vous " & Chr(9)
        Pers(5) = "ils, elles " & Chr(9)

        temps(0) = "aurais "
        temps(1) = "aurais "
        temps(2) = "aurait "
        temps(3) = "aurions "
        temps(4) = "auriez "
        temps(5) = "auraient "

        For i = 0 To 5
            Fin = Chaine & Pers(i) & Chr(9) & temps(i) & participe.Text & Chr(13) & Chr(10)
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        For i = 0 To 5
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, temps(i))
            LgAuxi = temps(i).Length
            Conjugaison.Select(PositionSaut - 1, LgAuxi)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim temps(5) As String
        Dim Pers(5) As String
        Dim Chaine As String = ""
        Dim Fin As String
        Dim i As Integer
        Dim PositionSaut, LgAuxi As Integer

        Pers(0) = "j' " & Chr(9) & Chr(9)
        Pers(1) = "tu " & Chr(9) & Chr(9)
        Pers(2) = "il, elle, on "
        Pers(3) = "nous " & Chr(9)
        Pers(4) = "vous " & Chr(9)
        Pers(5) = "ils, elles " & Chr(9)

        ' These are the same auxiliary forms as in PlusParfait, paired with the non-subjunctive
        ' person labels.
        temps(0) = "eusse "
        temps(1) = "eusses "
        temps(2) = "eût "
        temps(3) = "eussions "
        temps(4) = "eussiez "
        temps(5) = "eussent "

        For i = 0 To 5
            Fin = Chaine & Pers(i) & Chr(9) & temps(i) & participe.Text & Chr(13) & Chr(10)
            Chaine = Fin
        Next i

        Conjugaison.Text = Chaine
        PositionSaut = 1
        For i = 0 To 5
            PositionSaut = InStr(PositionSaut + 1, Conjugaison.Text, temps(i))
            LgAuxi = temps(i).Length
            Conjugaison.Select(PositionSaut - 1, LgAuxi)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Storing the choice in Aconjuguer lets the Activated handler restore the same infinitive
        ' later.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping the last two characters gives the stem, for example "écrire" gives "écri"; this
        ' assumes the infinitive has at least two characters. The participle is the stem plus "t",
        ' giving "écrit".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeEcrireS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the fields are rebuilt from Aconjuguer whenever the form
        ' regains focus. This also sets premiereL when the user has not yet picked from the list.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeEcrire form as well as this one, so both windows go away together.
        TroisiemeEcrire.Close()
        Me.Close()
    End Sub
End Class
