''' <summary>
''' Builds a six-line conjugation table in the Conjugaison rich text box for the verb picked in
''' Verbes or carried in Aconjuguer, then colours part of each line. The selection and Activated
''' handlers derive radical, participe and premiereL from the infinitive, and every tense button
''' reads those, so one of the two handlers must run first. Simple tenses join the radical to padded
''' endings and colour a fixed-width span before each line break red. Compound tenses put an
''' auxiliary before the participle and colour each auxiliary blue by searching for it in order.
''' </summary>
Public Class TroisiemeAsseoir2S
    ''' <summary>
    ''' First character of the infinitive. It decides whether row 0 of a simple tense uses the
    ''' elided pronoun. The comparison is case-sensitive, so an uppercase vowel or an unset value
    ''' falls back to the full pronoun.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim I As Integer
        ' Pronoms(6) is the elided form that replaces Pronoms(0). The tabs pad the shorter
        ' pronouns so the verb column lines up.
        Dim Message, Pronoms(6), Terminaisons(5) As String

        Pronoms(0) = "que je " + vbTab + vbTab
        Pronoms(1) = "que tu " + vbTab + vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " + vbTab
        Pronoms(4) = "que vous " + vbTab
        Pronoms(5) = "qu'ils, elles " + vbTab
        Pronoms(6) = "que j' " + vbTab + vbTab

        ' Every ending is padded with spaces to exactly 6 characters, which the colouring loop
        ' below depends on.
        Terminaisons(0) = "eye   "
        Terminaisons(1) = "eyes  "
        Terminaisons(2) = "eye   "
        Terminaisons(3) = "eyions"
        Terminaisons(4) = "eyiez "
        Terminaisons(5) = "eyent "

        Message = ""
        For I = 0 To 5
            ' Only the first row can elide, and é counts as a vowel. With premiereL "a", row 0
            ' starts with "que j' " instead of "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
                Message = Message & Pronoms(6) & vbTab & radical.Text & Terminaisons(I) & vbCrLf
            Else
                Message = Message & Pronoms(I) & vbTab & radical.Text & Terminaisons(I) & vbCrLf
            End If
        Next I
        Me.Conjugaison.Text = Message

        I = 1
        Do While I <> 0
            ' Each search starts one past the previous hit. The first search starts at character
            ' 2, which is safe because the text begins with a pronoun. The loop ends when InStr
            ' returns 0 after the last line.
            I = Microsoft.VisualBasic.InStr(I + 1, Conjugaison.Text, vbLf)
            If I = 0 Then Exit Do
            Conjugaison.Select(I - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim I As Integer
        Dim Message, Pronoms(6), Terminaisons(5) As String
        ' Endings are padded to 7 characters, hence Select(I - 8, 7) below.
        Terminaisons(0) = "isse   "
        Terminaisons(1) = "isses  "
        Terminaisons(2) = "ît     "
        Terminaisons(3) = "issions"
        Terminaisons(4) = "issiez "
        Terminaisons(5) = "issent "
        Pronoms(0) = "que je " + vbTab + vbTab
        Pronoms(1) = "que tu " + vbTab + vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " + vbTab
        Pronoms(4) = "que vous " + vbTab
        Pronoms(5) = "qu'ils, elles " + vbTab
        Pronoms(6) = "que j' " + vbTab + vbTab
        Message = ""
        For I = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
                Message = Message & Pronoms(6) & vbTab & radical.Text & Terminaisons(I) & vbCrLf
            Else
                Message = Message & Pronoms(I) & vbTab & radical.Text & Terminaisons(I) & vbCrLf
            End If
        Next I
        Me.Conjugaison.Text = Message


        I = 1
        Do While I <> 0
            I = Microsoft.VisualBasic.InStr(I + 1, Conjugaison.Text, vbLf)
            If I = 0 Then Exit Do
            Conjugaison.Select(I - 8, 7)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PresentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim I As Integer
        Dim Message, Pronoms(6), terminaisons(5) As String
        ' Endings are padded to 8 characters, the length of "ièraient", hence Select(I - 9, 8)
        ' below.
        terminaisons(0) = "ièrais  "
        terminaisons(1) = "ièrais  "
        terminaisons(2) = "ièrait  "
        terminaisons(3) = "ièrions "
        terminaisons(4) = "ièriez  "
        terminaisons(5) = "ièraient"
        Pronoms(0) = "je " + vbTab + vbTab
        Pronoms(1) = "tu " + vbTab + vbTab
        Pronoms(2) = "il, elle, on "
        Pronoms(3) = "nous " + vbTab
        Pronoms(4) = "vous " + vbTab
        Pronoms(5) = "ils, elles " + vbTab
        Pronoms(6) = "j' " + vbTab + vbTab
        Message = ""
        For I = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
                Message = Message & Pronoms(6) & vbTab & radical.Text & terminaisons(I) & vbCrLf
            Else
                Message = Message & Pronoms(I) & vbTab & radical.Text & terminaisons(I) & vbCrLf
            End If
        Next I
        Me.Conjugaison.Text = Message


        I = 1
        Do While I <> 0
            I = Microsoft.VisualBasic.InStr(I + 1, Conjugaison.Text, vbLf)
            If I = 0 Then Exit Do
            Conjugaison.Select(I - 9, 8)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim I, NumeroChar, NumeroDebut As Integer
        Dim Message, Pronoms(5), terminaisons(5) As String
        ' In compound tenses the "endings" are auxiliary forms placed before the participle. Each
        ' keeps a trailing space, which separates it from the participle and is coloured along
        ' with it.
        terminaisons(0) = "aie "
        terminaisons(1) = "aies "
        terminaisons(2) = "ait "
        terminaisons(3) = "ayons "
        terminaisons(4) = "ayez "
        terminaisons(5) = "aient "

        ' No elided row is needed here because every auxiliary starts with a vowel, so "que j' "
        ' is always used.
        Pronoms(0) = "que j' " + vbTab + vbTab
        Pronoms(1) = "que tu " + vbTab + vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " + vbTab
        Pronoms(4) = "que vous " + vbTab
        Pronoms(5) = "qu'ils, elles " + vbTab
        Message = ""
        For I = 0 To 5
            Message = Message & Pronoms(I) & vbTab & terminaisons(I) & participe.Text & vbCrLf
        Next I
        Me.Conjugaison.Text = Message

        NumeroChar = 1
        For I = 0 To 5
            NumeroChar = Microsoft.VisualBasic.InStr(NumeroChar + 1, Conjugaison.Text, terminaisons(I))
            NumeroDebut = terminaisons(I).Length
            Conjugaison.Select(NumeroChar - 1, NumeroDebut)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next I
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim I, NumeroChar, NumeroDebut As Integer
        Dim Message, Pronoms(5), terminaisons(5) As String
        ' Same scheme as Passe, but with the "eusse" auxiliaries.
        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "

        Pronoms(0) = "que j' " + vbTab + vbTab
        Pronoms(1) = "que tu " + vbTab + vbTab
        Pronoms(2) = "qu'il, elle, on "
        Pronoms(3) = "que nous " + vbTab
        Pronoms(4) = "que vous " + vbTab
        Pronoms(5) = "qu'ils, elles " + vbTab
        Message = ""
        For I = 0 To 5
            Message = Message & Pronoms(I) & vbTab & terminaisons(I) & participe.Text & vbCrLf
        Next I
        Me.Conjugaison.Text = Message

        NumeroChar = 1
        For I = 0 To 5
            NumeroChar = Microsoft.VisualBasic.InStr(NumeroChar + 1, Conjugaison.Text, terminaisons(I))
            NumeroDebut = terminaisons(I).Length
            Conjugaison.Select(NumeroChar - 1, NumeroDebut)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next I
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim I, NumeroChar, NumeroDebut As Integer
        Dim Message, Pronoms(5), terminaisons(5) As String
        ' Same auxiliaries as PlusParfait, but the pronouns carry no "que".
        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "

        Pronoms(0) = "j' " + vbTab + vbTab
        Pronoms(1) = "tu " + vbTab + vbTab
        Pronoms(2) = "il, elle, on "
        Pronoms(3) = "nous " + vbTab
        Pronoms(4) = "vous " + vbTab
        Pronoms(5) = "ils, elles " + vbTab
        Message = ""
        For I = 0 To 5
            Message = Message & Pronoms(I) & vbTab & terminaisons(I) & participe.Text & vbCrLf
        Next I
        Me.Conjugaison.Text = Message

        NumeroChar = 1
        For I = 0 To 5
            NumeroChar = Microsoft.VisualBasic.InStr(NumeroChar + 1, Conjugaison.Text, terminaisons(I))
            NumeroDebut = terminaisons(I).Length
            Conjugaison.Select(NumeroChar - 1, NumeroDebut)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next I
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim I, NumeroChar, NumeroDebut As Integer
        Dim Message, Pronoms(5), terminaisons(5) As String
        ' Same scheme, but with the "aurais" auxiliaries.
        terminaisons(0) = "aurais "
        terminaisons(1) = "aurais "
        terminaisons(2) = "aurait "
        terminaisons(3) = "aurions "
        terminaisons(4) = "auriez "
        terminaisons(5) = "auraient "

        Pronoms(0) = "j' " + vbTab + vbTab
        Pronoms(1) = "tu " + vbTab + vbTab
        Pronoms(2) = "il, elle, on "
        Pronoms(3) = "nous " + vbTab
        Pronoms(4) = "vous " + vbTab
        Pronoms(5) = "ils, elles " + vbTab
        Message = ""
        For I = 0 To 5
            Message = Message & Pronoms(I) & vbTab & terminaisons(I) & participe.Text & vbCrLf
        Next I
        Me.Conjugaison.Text = Message

        NumeroChar = 1
        For I = 0 To 5
            NumeroChar = Microsoft.VisualBasic.InStr(NumeroChar + 1, Conjugaison.Text, terminaisons(I))
            NumeroDebut = terminaisons(I).Length
            Conjugaison.Select(NumeroChar - 1, NumeroDebut)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next I
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Aconjuguer keeps the chosen infinitive so that the Activated handler can rebuild
        ' radical, participe and premiereL when the form regains focus.
        Aconjuguer = infinitif.Text
        ' The last four characters are dropped. "asseoir" has 7 characters, so it keeps "ass", and
        ' the participle becomes "assis". An infinitive shorter than four characters makes
        ' Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub TroisiemeAsseoir2S_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' En cas de changement d'une autre feuille, cette procédure se charge d'afficher à cette
        ' la bonne conjugaison du fameux verbe devenu à présent un verbe aux multiples visages.
        infinitif.Text = Aconjuguer
        ' Repeats the selection handler's derivation from Aconjuguer, so the tense buttons see the
        ' current verb. The same four-character minimum applies.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the three related forms before closing this one.
        TroisiemeAsseoir.Close()
        TroisiemeAsseoir2.Close()
        TroisiemeAsseoirS.Close()
        Me.Close()
    End Sub
End Class
