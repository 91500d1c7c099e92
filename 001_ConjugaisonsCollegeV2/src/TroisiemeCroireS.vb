''' <summary>
''' Builds conjugation tables for a French verb in the subjunctive and conditional moods and shows
''' them in the Conjugaison text box. When the form is activated it reads the infinitive from
''' Aconjuguer, derives the stem, the past participle and the first letter, and stores them in
''' radical, participe and premiereL. Each tense button then rebuilds the whole table from those
''' values and colours part of every line. Simple tenses colour the ending red. Compound tenses
''' colour the auxiliary blue.
''' </summary>
Public Class TroisiemeCroireS
    ''' <summary>
    ''' First character of the infinitive, set on activation. A lowercase vowel or "é" switches the
    ''' first person singular to the elided pronoun.
    ''' </summary>
    Private premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Index 6 holds the elided "que j'", used only for the first row when premiereL is a
        ' vowel.
        Dim tablepronoms(6) As String
        Dim tableaffixes(5) As String
        Dim conj As String
        Dim i As Integer
        ' Every ending is padded to exactly six characters, so the highlight loop can colour a
        ' fixed width before each line break.
        tableaffixes = {"oie   ", "oies  ", "oie   ", "oyions", "oyiez ", "oient "}
        tablepronoms = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        conj = ""
        i = 0
        Do
            ' For "croire" the stem is "cr", so row 0 becomes "que je" + "croie".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conj = conj + tablepronoms(6) + vbTab + radical.Text + tableaffixes(i) + vbCrLf
            Else
                conj = conj + tablepronoms(i) + vbTab + radical.Text + tableaffixes(i) + vbCrLf
            End If
            i += 1
        Loop While i <= 5
        Conjugaison.Text = conj
        i = 1
        ' i starts at 1, and each search begins just past the previous line feed, so every line is
        ' visited once. The loop stops when InStr returns 0.
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do

            ' The offsets assume each line of the control's text ends in a single LF. The six
            ' characters before it (0-based i-7 to i-2) are then the padded ending.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim tablepronoms(6) As String
        Dim tableaffixes(5) As String
        Dim conj As String
        Dim i As Integer
        ' Imparfait endings are padded to seven characters, matching the Select(i - 8, 7) below.
        tableaffixes = {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        tablepronoms = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        conj = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conj = conj + tablepronoms(6) + vbTab + radical.Text + tableaffixes(i) + vbCrLf
            Else
                conj = conj + tablepronoms(i) + vbTab + radical.Text + tableaffixes(i) + vbCrLf
            End If
            i += 1
        Loop While i <= 5
        Conjugaison.Text = conj
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do

            ' The window is one character wider than in present_Click because the padded endings
            ' here are seven long.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim tableaffixes(5) As String
        Dim l, j As Integer
        Dim conj As String
        Dim tablepronoms(5) As String

        ' In compound tenses the auxiliary is inflected and the participle stays fixed. All six
        ' rows therefore start with "j'", with no vowel test.
        tableaffixes = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        tablepronoms = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        conj = ""
        For i As Integer = 0 To 5
            conj = conj + tablepronoms(i) + vbTab + tableaffixes(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = conj
        j = 1
        ' Each search starts after the previous match, so the auxiliary is found on its own row
        ' rather than in an earlier line.
        For i As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, tableaffixes(i))
            l = tableaffixes(i).Length
            ' InStr is 1-based and Select is 0-based, hence j - 1. The selection length includes
            ' the trailing space.
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim tableaffixes(5) As String
        Dim l, j As Integer
        Dim conj As String
        Dim tablepronoms(5) As String

        ' These are the pluperfect subjunctive forms of "avoir", followed by the participle.
        tableaffixes = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        tablepronoms = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        conj = ""
        For i As Integer = 0 To 5
            conj = conj + tablepronoms(i) + vbTab + tableaffixes(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = conj
        j = 1
        For i As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, tableaffixes(i))
            l = tableaffixes(i).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim tableaffixesC(5) As String
        Dim tablepronoms(6) As String
        Dim conj As String
        Dim i As Integer
        ' Conditional endings are padded to eight characters ("oiraient" is the longest), matching
        ' Select(i - 9, 8).
        tableaffixesC = {"oirais  ", "oirais  ", "oirait  ", "oirions ", "oiriez  ", "oiraient"}
        ' These pronouns have no "que", because this is the conditional, not the subjunctive.
        tablepronoms = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        conj = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conj = conj + tablepronoms(6) + vbTab + radical.Text + tableaffixesC(i) + vbCrLf
            Else
                conj = conj + tablepronoms(i) + vbTab + radical.Text + tableaffixesC(i) + vbCrLf
            End If
            i += 1
        Loop While i <= 5
        Conjugaison.Text = conj
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do

            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim tableaffixes(5) As String
        Dim l, j As Integer
        Dim conj As String
        Dim tablepronoms(5) As String

        ' The conditional of "avoir" combines with the participle to form the past conditional.
        tableaffixes = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        tablepronoms = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        conj = ""
        For i As Integer = 0 To 5
            conj = conj + tablepronoms(i) + vbTab + tableaffixes(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = conj
        j = 1
        For i As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, tableaffixes(i))
            l = tableaffixes(i).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim tableaffixes(5) As String
        Dim l, j As Integer
        Dim conj As String
        Dim tablepronoms(5) As String

        ' The second past conditional reuses the pluperfect subjunctive auxiliary with pronouns
        ' that have no "que".
        tableaffixes = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        tablepronoms = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        conj = ""
        For i As Integer = 0 To 5
            conj = conj + tablepronoms(i) + vbTab + tableaffixes(i) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = conj
        j = 1
        For i As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, tableaffixes(i))
            l = tableaffixes(i).Length
            Conjugaison.Select(j - 1, l)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' This runs every time the form is activated, so the stem and participle always follow the
    ''' current Aconjuguer.
    ''' </summary>
    Private Sub TroisiemeCroireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.infinitif.Text = Aconjuguer
        ' Drops the last four letters ("oire"), so "croire" gives "cr". An infinitive shorter than
        ' four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 4)
        ' Stem plus "u" gives the participle, for example "cru".
        participe.Text = radical.Text + "u"
        ' The check is case-sensitive, so only lowercase vowels and "é" trigger the elision.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeCroire form as well as this one.
        TroisiemeCroire.Close()
        Me.Close()
    End Sub
End Class
