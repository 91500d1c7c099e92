' Shows French conjugation tables for one verb in the subjunctive and the conditional. Each table
' has six lines, built from a pronoun, tabs and either the stem plus an ending or an auxiliary
' plus the participle, and then part of each line is coloured. The stem, participle and first
' letter come from the infinitive whenever the form is activated or a verb is picked in the list,
' and the click handlers read them back from the radical and participe controls and the premiereL
' field. Simple tenses colour the ending red with a fixed-width selection before each line feed,
' while compound tenses colour each auxiliary blue by searching for it in turn.
Imports ConjugaisonsCollegeV2.ModuleTroisiemeGroupe

Public Class TroisiemeAsseoirS

    ''' <summary>
    ''' Builds the present subjunctive from the stem and endings padded to exactly six characters,
    ''' so the colouring loop can select a fixed width before each line end.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim text(6) As String

        text(0) = "que je " & vbTab & vbTab
        text(1) = "que tu " & vbTab & vbTab
        text(2) = "qu'il, elle, on "
        text(3) = "que nous " & vbTab
        text(4) = "que vous " & vbTab
        text(5) = "qu'ils, elles " & vbTab
        text(6) = "que j' " & vbTab & vbTab

        Dim terminaison(5) As String

        terminaison(0) = "oie   "
        terminaison(1) = "oies  "
        terminaison(2) = "oie   "
        terminaison(3) = "oyions"
        terminaison(4) = "oyiez "
        terminaison(5) = "oient "


        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            ' Only the first person elides: for an infinitive starting with a lowercase vowel or
            ' é, text(6) replaces text(0). Both are seven characters plus two tabs, so the columns
            ' stay aligned.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = (conjug) & text(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug = (conjug) & text(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1
        Do While varie <> 0

            ' InStr is 1-based, so a line feed at position varie is at 0-based index varie - 1,
            ' and the six ending characters start at varie - 7. Example with stem ass: "que j' "
            ' (7) plus three tabs (10) plus "ass" (13) puts "oie   " at indices 13-18 and the line
            ' feed at 19, so InStr returns 20 and Select(13, 6) covers the ending. This relies on
            ' the control storing each vbCrLf as a bare line feed, as a RichTextBox does.
            varie = InStr(varie + 1, Conjugaison.Text, vbLf)
            ' The next search starts just past the line feed found, so the loop ends once the last
            ' line's feed has been passed and InStr returns 0.
            If varie = 0 Then
                Exit Do
            End If
            Conjugaison.Select(varie - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub


    ''' <summary>
    ''' Same layout as the present, but the endings are padded to seven characters ("ît     "
    ''' included), which is why the selection below starts at varie - 8 and takes 7.
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim terminaison(5) As String

        terminaison(0) = "isse   "
        terminaison(1) = "isses  "
        terminaison(2) = "ît     "
        terminaison(3) = "issions"
        terminaison(4) = "issiez "
        terminaison(5) = "issent "

        Dim text(6) As String

        text(0) = "que je " & vbTab & vbTab
        text(1) = "que tu " & vbTab & vbTab
        text(2) = "qu'il, elle, on "
        text(3) = "que nous " & vbTab
        text(4) = "que vous " & vbTab
        text(5) = "qu'ils, elles " & vbTab
        text(6) = "que j' " & vbTab & vbTab

        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = (conjug) & text(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug = (conjug) & text(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1
        Do While varie <> 0

            varie = InStr(varie + 1, Conjugaison.Text, vbLf)
            If varie = 0 Then
                Exit Do
            End If
            Conjugaison.Select(varie - 8, 7)

            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    ''' <summary>
    ''' Conditional present with pronouns without "que". Every ending is padded to eight characters,
    ''' "oiraient" being the longest, which matches the offset of 9 and the length of 8 below.
    ''' </summary>
    Private Sub PresentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim terminaison(5) As String

        terminaison(0) = "oirais  "
        terminaison(1) = "oirais  "
        terminaison(2) = "oirait  "
        terminaison(3) = "oirions "
        terminaison(4) = "oiriez  "
        terminaison(5) = "oiraient"

        Dim text(6) As String
        text(0) = "je " & vbTab & vbTab
        text(1) = "tu " & vbTab & vbTab
        text(2) = "il, elle, on "
        text(3) = "nous " & vbTab
        text(4) = "vous " & vbTab
        text(5) = "ils, elles " & vbTab
        text(6) = "j' " & vbTab & vbTab


        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = (conjug) & text(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug = (conjug) & text(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1
        Do While varie <> 0

            varie = InStr(varie + 1, Conjugaison.Text, vbLf)
            If varie = 0 Then
                Exit Do
            End If
            Conjugaison.Select(varie - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    ''' <summary>
    ''' Compound form: pronoun, then the auxiliary with its trailing space, then the participle.
    ''' There is no elision test because pronom(0) is always "que j' ", since every auxiliary here
    ''' begins with a vowel.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click

        Dim terminaison(5) As String

        terminaison(0) = "aie "
        terminaison(1) = "aies "
        terminaison(2) = "ait "
        terminaison(3) = "ayons "
        terminaison(4) = "ayez "
        terminaison(5) = "aient "

        Dim pronom(5) As String

        pronom(0) = "que j' " & vbTab & vbTab
        pronom(1) = "que tu " & vbTab & vbTab
        pronom(2) = "qu'il, elle, on "
        pronom(3) = "que nous " & vbTab
        pronom(4) = "que vous " & vbTab
        pronom(5) = "qu'ils, elles " & vbTab

        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            conjug = (conjug) & pronom(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1

        Dim longueur As Integer

        ' Each auxiliary is searched from one past the previous match, so the matches are found
        ' line by line in order. Every search succeeds because the same strings were just written
        ' in that order, and varie - 1 turns the 1-based result into the 0-based start.
        For i = 0 To 5
            ' The trailing space in each auxiliary stops "aie " from matching inside "aies ".
            varie = InStr(varie + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(varie - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' Same as Passe with the "eusse" forms. "eusse " cannot match inside "eusses " because of the
    ''' trailing space.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim terminaison(5) As String

        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "

        Dim pronom(5) As String

        pronom(0) = "que j' " & vbTab & vbTab
        pronom(1) = "que tu " & vbTab & vbTab
        pronom(2) = "qu'il, elle, on "
        pronom(3) = "que nous " & vbTab
        pronom(4) = "que vous " & vbTab
        pronom(5) = "qu'ils, elles " & vbTab

        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            conjug = (conjug) & pronom(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1

        Dim longueur As Integer

        For i = 0 To 5
            varie = InStr(varie + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(varie - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' Same compound layout and auxiliaries as PlusParfait, but the pronouns have no "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click

        Dim terminaison(5) As String

        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "

        Dim pronom(5) As String

        pronom(0) = "j' " & vbTab & vbTab
        pronom(1) = "tu " & vbTab & vbTab
        pronom(2) = "il, elle, on "
        pronom(3) = "nous " & vbTab
        pronom(4) = "vous " & vbTab
        pronom(5) = "ils, elles " & vbTab

        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            conjug = (conjug) & pronom(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1

        Dim longueur As Integer

        For i = 0 To 5
            varie = InStr(varie + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(varie - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click

        Dim terminaison(5) As String

        terminaison(0) = "aurais "
        terminaison(1) = "aurais "
        terminaison(2) = "aurait "
        terminaison(3) = "aurions "
        terminaison(4) = "auriez "
        terminaison(5) = "auraient "

        Dim pronom(5) As String

        pronom(0) = "j' " & vbTab & vbTab
        pronom(1) = "tu " & vbTab & vbTab
        pronom(2) = "il, elle, on "
        pronom(3) = "nous " & vbTab
        pronom(4) = "vous " & vbTab
        pronom(5) = "ils, elles " & vbTab

        Dim conjug As String
        conjug = ""

        Dim i As Integer
        For i = 0 To 5
            conjug = (conjug) & pronom(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = conjug

        Dim varie As Integer
        varie = 1

        Dim longueur As Integer

        For i = 0 To 5
            varie = InStr(varie + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(varie - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' First character of the infinitive, read only by the three simple-tense handlers to pick the
    ''' elided pronoun. Until it is set it is Nothing, which compares unequal to each vowel, so
    ''' text(0) is used.
    ''' </summary>
    Dim premiereL As String

    ''' <summary>
    ''' Copies the chosen entry into infinitif and Aconjuguer, then drops the last four characters
    ''' to get the stem (asseoir gives ass) and appends "is" for the participle (assis). An entry
    ''' shorter than four characters makes Substring throw.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        infinitif.Text = Verbes.SelectedItem.ToString()
        Aconjuguer = infinitif.Text
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = (radical.Text) & "is"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    ''' <summary>
    ''' Rebuilds the same fields from Aconjuguer each time the form is activated. Aconjuguer must
    ''' hold at least one character for premiereL and at least four for the stem, or Substring
    ''' throws.
    ''' </summary>
    Private Sub TroisiemeAsseoirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = (radical.Text) & "is"

        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    ''' <summary>
    ''' Closes the default instances of the three related forms, then this one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeAsseoir.Close()
        TroisiemeAsseoir2S.Close()
        TroisiemeAsseoir2.Close()
        Me.Close()
    End Sub

End Class
