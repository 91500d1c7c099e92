''' <summary>
''' Shows French conjugation tables in the Conjugaison rich text box, six rows per tense. The verb
''' comes from ModuleTroisiemeGroupe.Aconjuguer when the form activates, or from the Verbes list,
''' which also writes the choice back to that shared field. Both paths set radical, participe and
''' premiereL, and every tense button reads them, so one of those paths must run before any button
''' is used. The simple tenses add endings to the radical and colour each ending red. The compound
''' tenses put an auxiliary before the participle and colour the auxiliary blue.
''' </summary>
Public Class TroisiemeAcquerirS

    ''' <summary>
    ''' First character of the infinitive. When it is a lowercase a, e, i, o, u or é, the first row
    ''' of each simple tense uses the elided pronoun in jj(6) instead of jj(0).
    ''' </summary>
    Private premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Each ending is padded with spaces to six characters, so the red highlight below can
        ' count back a fixed six characters from every line feed.
        Dim s1 As String = "ière  "
        Dim s2 As String = "ières "
        Dim s3 As String = "ière  "
        Dim s4 As String = "érions"
        Dim s5 As String = "ériez "
        Dim s6 As String = "ièrent"

        ' Pronoun labels end in tabs so the verb column lines up. jj(6) is the elided first-person
        ' label and is used only for the first row.
        Dim j1 As String = "que je " & vbTab & vbTab
        Dim j2 As String = "que tu " & vbTab & vbTab
        Dim j3 As String = "qu'il, elle, on "
        Dim j4 As String = "que nous " & vbTab
        Dim j5 As String = "que vous " & vbTab
        Dim j6 As String = "qu'ils, elles " & vbTab
        Dim j7 As String = "que j' " & vbTab & vbTab

        Dim i As Integer
        Dim temp As String

        Dim cjg(5) As String

        Dim jj(6) As String

        cjg(0) = s1
        cjg(1) = s2
        cjg(2) = s3
        cjg(3) = s4
        cjg(4) = s5
        cjg(5) = s6

        jj(0) = j1
        jj(1) = j2
        jj(2) = j3
        jj(3) = j4
        jj(4) = j5
        jj(5) = j6
        jj(6) = j7


        temp = ""
        For i = 0 To 5
            ' Example: for acquérir, premiereL is a, so row 0 reads que j' + acqu + ière. Every
            ' other row pairs jj(i) with the ending at the same index.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                temp = temp & jj(6) & vbTab & radical.Text & cjg(i) & vbCrLf

            Else
                temp = temp & jj(i) & vbTab & radical.Text & cjg(i) & vbCrLf
            End If

        Next i

        Conjugaison.Text = temp

        ' Starting at 1 makes the first search begin at character 2. InStr returns 0 once no line
        ' feed remains, which ends the loop.
        Dim position As Integer = 1
        Dim longueur As Integer = 0


        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            ' InStr gives a one-based position p for the line feed, which is at zero-based index p
            ' - 1. So start p - 7 with length 6 selects the six characters just before the line
            ' feed.
            Conjugaison.Select(position - 7, 7 - 1)
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to seven characters to match the seven-character highlight
        ' below.
        Dim s1 As String = "isse   "
        Dim s2 As String = "isses  "
        Dim s3 As String = "ît     "
        Dim s4 As String = "issions"
        Dim s5 As String = "issiez "
        Dim s6 As String = "issent "
        Dim j1 As String = "que je " & vbTab & vbTab
        Dim j2 As String = "que tu " & vbTab & vbTab
        Dim j3 As String = "qu'il, elle, on "
        Dim j4 As String = "que nous " & vbTab
        Dim j5 As String = "que vous " & vbTab
        Dim j6 As String = "qu'ils, elles " & vbTab
        Dim j7 As String = "que j' " & vbTab & vbTab

        Dim temp As String

        Dim i As Integer
        Dim cjg(5) As String

        Dim jj(6) As String
        cjg(0) = s1
        cjg(1) = s2
        cjg(2) = s3
        cjg(3) = s4
        cjg(4) = s5
        cjg(5) = s6

        jj(0) = j1
        jj(1) = j2
        jj(2) = j3
        jj(3) = j4
        jj(4) = j5
        jj(5) = j6
        jj(6) = j7

        temp = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                temp = temp & jj(6) & vbTab & radical.Text & cjg(i) & vbCrLf

            Else
                temp = temp & jj(i) & vbTab & radical.Text & cjg(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer = 0


        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            ' The arithmetic matches the present tense with seven instead of six: start p - 8 and
            ' length 7 end on the character just before the line feed.
            Conjugaison.Select(position - 8, 8 - 1)
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim ss(5) As String
        ' Auxiliary forms keep a trailing space so the participle does not run into them, and that
        ' space is included in the blue highlight.
        ss(0) = "aie "
        ss(1) = "aies "
        ss(2) = "ait "
        ss(3) = "ayons "
        ss(4) = "ayez "
        ss(5) = "aient "

        Dim cjg1(5) As String
        ' Every row of this table starts with que j', so no vowel test on premiereL is needed.
        cjg1(0) = "que j' " & vbTab & vbTab
        cjg1(1) = "que tu " & vbTab & vbTab
        cjg1(2) = "qu'il, elle, on "
        cjg1(3) = "que nous " & vbTab
        cjg1(4) = "que vous " & vbTab
        cjg1(5) = "qu'ils, elles " & vbTab

        Dim temp As String = ""


        Dim i As Integer

        For i = 0 To 5

            temp = temp & cjg1(i) & vbTab & ss(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer


        For i = 0 To 5
            ' Each search starts one character past the previous match, so the auxiliaries are
            ' found row by row in order. Select is zero-based, hence position - 1.
            position = InStr(position + 1, Conjugaison.Text, ss(i), CompareMethod.Binary)
            longueur = ss(i).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim ss(5) As String
        ' Same six-row layout as Passe_Click, with the other auxiliary forms in place of aie.
        ss(0) = "eusse "
        ss(1) = "eusses "
        ss(2) = "eût "
        ss(3) = "eussions "
        ss(4) = "eussiez "
        ss(5) = "eussent "

        Dim cjg1(5) As String
        cjg1(0) = "que j' " & vbTab & vbTab
        cjg1(1) = "que tu " & vbTab & vbTab
        cjg1(2) = "qu'il, elle, on "
        cjg1(3) = "que nous " & vbTab
        cjg1(4) = "que vous " & vbTab
        cjg1(5) = "qu'ils, elles " & vbTab

        Dim temp As String = ""


        Dim i As Integer

        For i = 0 To 5
            temp = temp & cjg1(i) & vbTab & ss(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer

        For i = 0 To 5
            ' Same ordered search as Passe_Click: each auxiliary is looked up after the previous
            ' one's position.
            position = InStr(position + 1, Conjugaison.Text, ss(i), CompareMethod.Binary)
            longueur = ss(i).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' These endings differ in length (erraient has eight characters), so the highlight below
        ' uses each ending's own length instead of a fixed count.
        Dim s1 As String = "errais "
        Dim s2 As String = "errais "
        Dim s3 As String = "errait "
        Dim s4 As String = "errions"
        Dim s5 As String = "erriez "
        Dim s6 As String = "erraient"

        ' The same pronoun labels appear here without que, and j7 is still the elided form for
        ' vowel-initial verbs.
        Dim j1 As String = "je " & vbTab & vbTab
        Dim j2 As String = "tu " & vbTab & vbTab
        Dim j3 As String = "il, elle, on "
        Dim j4 As String = "nous " & vbTab
        Dim j5 As String = "vous " & vbTab
        Dim j6 As String = "ils, elles " & vbTab
        Dim j7 As String = "j' " & vbTab & vbTab

        Dim i As Integer
        Dim temp As String

        Dim cjg(5) As String

        Dim jj(6) As String

        cjg(0) = s1
        cjg(1) = s2
        cjg(2) = s3
        cjg(3) = s4
        cjg(4) = s5
        cjg(5) = s6

        jj(0) = j1
        jj(1) = j2
        jj(2) = j3
        jj(3) = j4
        jj(4) = j5
        jj(5) = j6
        jj(6) = j7


        temp = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                temp = temp & jj(6) & vbTab & radical.Text & cjg(i) & vbCrLf

            Else
                temp = temp & jj(i) & vbTab & radical.Text & cjg(i) & vbCrLf
            End If

        Next i

        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer = 0


        ' i names the row whose line feed is found next, so it must advance exactly once per line
        ' feed.
        i = 0
        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            ' Colours each row's ending, counted back from its line feed by the ending's own length.
            Conjugaison.Select(position - 1 - Len(cjg(i)), Len(cjg(i)))
            i = i + 1
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim ss(5) As String
        ' This table uses auxiliary forms built on aur-, paired with the participle and pronouns
        ' without que.
        ss(0) = "aurais "
        ss(1) = "aurais "
        ss(2) = "aurait "
        ss(3) = "aurions "
        ss(4) = "auriez "
        ss(5) = "auraient "

        Dim cjg1(5) As String
        cjg1(0) = "j' " & vbTab & vbTab
        cjg1(1) = "tu " & vbTab & vbTab
        cjg1(2) = "il, elle, on "
        cjg1(3) = "nous " & vbTab
        cjg1(4) = "vous " & vbTab
        cjg1(5) = "ils, elles " & vbTab

        Dim temp As String = ""


        Dim i As Integer

        For i = 0 To 5
            temp = temp & cjg1(i) & vbTab & ss(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer

        For i = 0 To 5
            ' Each search resumes after the previous match. This keeps rows 0 and 1, which share
            ' aurais, on separate occurrences.
            position = InStr(position + 1, Conjugaison.Text, ss(i), CompareMethod.Binary)
            longueur = ss(i).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim ss(5) As String
        ' The auxiliary forms match PlusParfait_Click, but here they are paired with pronouns
        ' without que.
        ss(0) = "eusse "
        ss(1) = "eusses "
        ss(2) = "eût "
        ss(3) = "eussions "
        ss(4) = "eussiez "
        ss(5) = "eussent "

        Dim cjg1(5) As String
        cjg1(0) = "j' " & vbTab & vbTab
        cjg1(1) = "tu " & vbTab & vbTab
        cjg1(2) = "il, elle, on "
        cjg1(3) = "nous " & vbTab
        cjg1(4) = "vous " & vbTab
        cjg1(5) = "ils, elles " & vbTab

        Dim temp As String = ""


        Dim i As Integer

        For i = 0 To 5
            temp = temp & cjg1(i) & vbTab & ss(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = temp

        Dim position As Integer = 1
        Dim longueur As Integer

        For i = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, ss(i), CompareMethod.Binary)
            longueur = ss(i).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Writing the choice to the shared field lets the Activated handler reload the same verb
        ' when the form regains focus.
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text

        ' Drops the last four characters: acquérir (8 characters) gives acqu and the participle
        ' acquis. An infinitive shorter than four characters makes Substring throw, and an empty
        ' one also makes the premiereL line throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "is"

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeAcquerirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form becomes active, so whatever verb
        ' ModuleTroisiemeGroupe.Aconjuguer holds then replaces the current one. The derivations
        ' repeat those in the Verbes handler.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "is"

        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The TroisiemeAcquerir form is closed first, then this form, so one click dismisses both.
        TroisiemeAcquerir.Close()
        Me.Close()
    End Sub
End Class
