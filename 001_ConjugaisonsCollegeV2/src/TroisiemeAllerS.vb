''' <summary>
''' Shows conjugation tables for aller in the Conjugaison text box, with one button per tense. Each
''' click handler fills local arrays of pronouns and verb forms, joins them into lines of pronoun,
''' tab and form, and replaces the box text. It then colours the forms. Simple tenses use red: their
''' forms are padded to a fixed width and located by counting back from each line feed. Compound
''' tenses use blue: each auxiliary is searched for in order, and participe.Text is appended with
''' agreement endings. That participle is set by the Activated handler, so compound tables use
''' whatever participe shows at click time.
''' </summary>
Public Class TroisiemeAllerS

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim Conjug, Pronom As String
        Dim TabVerbes(5) As String
        Dim TabPronoms(5) As String
        ' Every form is padded with spaces to exactly 7 characters, because the red highlighting
        ' below selects a fixed 7 characters before each line feed; a form of another width would
        ' colour the wrong characters.
        TabVerbes(0) = "aille  " : TabVerbes(1) = "ailles " : TabVerbes(2) = "aille  " : TabVerbes(3) = "allions" : TabVerbes(4) = "alliez " : TabVerbes(5) = "aillent"
        ' Trailing tabs pad the shorter pronouns so the verb column lines up; the long
        ' third-person pronoun gets none.
        TabPronoms(0) = "que j' " + vbTab + vbTab + vbTab : TabPronoms(1) = "que tu " + vbTab + vbTab + vbTab : TabPronoms(2) = "qu'il, qu'elle, qu'on " : TabPronoms(3) = "que nous " + vbTab + vbTab : TabPronoms(4) = "que vous " + vbTab + vbTab : TabPronoms(5) = "qu'ils, qu'elles " + vbTab
        Conjug = ""
        For i = 0 To 5
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & vbCrLf
        Next
        Conjugaison.Text = Conjug
        ' Starting at 1 makes the first search begin at position 2; any nonzero value keeps the
        ' loop running.
        i = 1
        Do While i <> 0
            ' InStr returns the 1-based position of the next line feed, or 0 once none is left,
            ' which ends the loop.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' The arithmetic relies on the text read back holding each line break as a single LF
            ' right after the padded form. For example, the first line is "que j' " (7) plus three
            ' tabs, one tab and "aille  " (7), which is 18 characters, so its LF is at 1-based 19
            ' and Select(11, 7) covers 0-based 11 to 17, exactly the form.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub


    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim Conjug, Pronom As String
        Dim TabVerbes(5) As String
        Dim TabPronoms(5) As String
        ' Forms here are padded to 10 characters, the width of the longest.
        TabVerbes(0) = "allasse   " : TabVerbes(1) = "allasses  " : TabVerbes(2) = "allât     " : TabVerbes(3) = "allassions" : TabVerbes(4) = "allassiez " : TabVerbes(5) = "allassent "
        TabPronoms(0) = "que j' " + vbTab + vbTab + vbTab : TabPronoms(1) = "que tu " + vbTab + vbTab + vbTab : TabPronoms(2) = "qu'il, qu'elle, qu'on " : TabPronoms(3) = "que nous " + vbTab + vbTab : TabPronoms(4) = "que vous " + vbTab + vbTab : TabPronoms(5) = "qu'ils, qu'elles " + vbTab
        Conjug = ""
        For i = 0 To 5
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & vbCrLf
        Next
        Conjugaison.Text = Conjug
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' Same scheme as present_Click with the 10-character width: reach back 11 from the
            ' line feed and take 10.
            Conjugaison.Select(i - 11, 10)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub TroisiemeAllerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' participe is fixed here and is read by every compound-tense handler when it builds its
        ' lines.
        infinitif.Text = Aconjuguer
        participe.Text = "allé"
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim TabVerbes(7) As String
        Dim TabPronoms(7) As String
        Dim i, n, j As Integer
        Dim Conjug As String
        Dim Pronom As String
        ' Eight rows instead of six, because il/on and elle, and ils and elles, take different
        ' participle endings; the auxiliaries are duplicated so both arrays stay aligned by index.
        TabVerbes(0) = "sois   " : TabVerbes(1) = "sois   " : TabVerbes(2) = "soit   " : TabVerbes(3) = "soit   " : TabVerbes(4) = "soyons " : TabVerbes(5) = "soyez  " : TabVerbes(6) = "soient " : TabVerbes(7) = "soient "
        TabPronoms(0) = "que je " + vbTab : TabPronoms(1) = "que tu " + vbTab : TabPronoms(2) = "qu'il, qu'on " : TabPronoms(3) = "qu'elle" + vbTab : TabPronoms(4) = "que nous " : TabPronoms(5) = "que vous " : TabPronoms(6) = "qu'ils " + vbTab : TabPronoms(7) = "qu'elles " + vbTab
        Conjug = ""
        ' Rows 0 to 2 take the bare participle, row 3 adds e, rows 4 to 6 add s and row 7 adds es;
        ' with participe "allé", row 7 ends in "soient allées".
        For i = 0 To 2
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & vbCrLf
        Next
        Pronom = TabPronoms(3)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & "s" & vbCrLf
        Next
        Pronom = TabPronoms(7)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = Conjug
        i = 1
        ' Each search starts one past the previous hit, so repeated entries such as the two "sois
        ' " land on successive lines rather than on the same one twice. InStr is 1-based and
        ' Select is 0-based, hence i - 1, and n covers only the auxiliary with its padding, not
        ' the participle.
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, TabVerbes(j))
            n = TabVerbes(j).Length
            Conjugaison.Select(i - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim TabVerbes(7) As String
        Dim TabPronoms(7) As String
        Dim i, n, j As Integer
        Dim Conjug As String
        Dim Pronom As String
        ' Same layout and highlighting as Passe_Click with a different auxiliary; here the forms
        ' carry a single trailing space, and only each string's own length is used for the
        ' selection.
        TabVerbes(0) = "fusse " : TabVerbes(1) = "fusses " : TabVerbes(2) = "fût " : TabVerbes(3) = "fût " : TabVerbes(4) = "fussions " : TabVerbes(5) = "fussiez " : TabVerbes(6) = "fussent " : TabVerbes(7) = "fussent "
        TabPronoms(0) = "que je " + vbTab : TabPronoms(1) = "que tu " + vbTab : TabPronoms(2) = "qu'il, qu'on " : TabPronoms(3) = "qu'elle" + vbTab : TabPronoms(4) = "que nous " : TabPronoms(5) = "que vous " : TabPronoms(6) = "qu'ils " + vbTab : TabPronoms(7) = "qu'elles " + vbTab
        Conjug = ""
        For i = 0 To 2
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & vbCrLf
        Next
        Pronom = TabPronoms(3)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & "s" & vbCrLf
        Next
        Pronom = TabPronoms(7)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = Conjug
        i = 1
        ' Duplicated entries such as the two "fût " are found on successive lines because each
        ' search begins after the previous hit.
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, TabVerbes(j))
            n = TabVerbes(j).Length
            Conjugaison.Select(i - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim Conjug, Pronom As String
        Dim TabVerbes(5) As String
        Dim TabPronoms(5) As String
        ' Conditional forms take no que; they are padded to 7 characters so the same fixed
        ' 7-character red selection as in present_Click applies.
        TabVerbes(0) = "irais  " : TabVerbes(1) = "irais  " : TabVerbes(2) = "irait  " : TabVerbes(3) = "irions " : TabVerbes(4) = "iriez  " : TabVerbes(5) = "iraient"
        TabPronoms(0) = "j' " + vbTab + vbTab : TabPronoms(1) = "tu " + vbTab + vbTab : TabPronoms(2) = "il, elle, on " : TabPronoms(3) = "nous " + vbTab : TabPronoms(4) = "vous " + vbTab : TabPronoms(5) = "ils, elles " + vbTab
        Conjug = ""
        For i = 0 To 5
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & vbCrLf
        Next
        Conjugaison.Text = Conjug
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim TabVerbes(7) As String
        Dim TabPronoms(7) As String
        Dim i, n, j As Integer
        Dim Conjug As String
        Dim Pronom As String
        TabVerbes(0) = "serais " : TabVerbes(1) = "serais " : TabVerbes(2) = "serait " : TabVerbes(3) = "serait " : TabVerbes(4) = "serions " : TabVerbes(5) = "seriez " : TabVerbes(6) = "seraient " : TabVerbes(7) = "seraient "
        ' Pronouns without que, each given one or two tabs by its length so the auxiliaries line
        ' up; rows keep the same agreement split as Passe_Click.
        TabPronoms(0) = "je " + vbTab + vbTab : TabPronoms(1) = "tu " + vbTab + vbTab : TabPronoms(2) = "il, on " + vbTab : TabPronoms(3) = "elle " + vbTab + vbTab : TabPronoms(4) = "nous " + vbTab : TabPronoms(5) = "vous " + vbTab : TabPronoms(6) = "ils " + vbTab + vbTab : TabPronoms(7) = "elles " + vbTab
        Conjug = ""
        For i = 0 To 2
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & vbCrLf
        Next
        Pronom = TabPronoms(3)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & "s" & vbCrLf
        Next
        Pronom = TabPronoms(7)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = Conjug
        i = 1
        ' Blue highlighting works as in Passe_Click: a sequential search from one past each hit,
        ' with the 1-based result shifted to 0-based for Select.
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, TabVerbes(j))
            n = TabVerbes(j).Length
            Conjugaison.Select(i - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim TabVerbes(7) As String
        Dim TabPronoms(7) As String
        Dim i, n, j As Integer
        Dim Conjug As String
        Dim Pronom As String
        ' Same auxiliaries as PlusParfait_Click combined with the que-less pronouns of
        ' PasseC1_Click, so lines and highlighting follow those two handlers.
        TabVerbes(0) = "fusse " : TabVerbes(1) = "fusses " : TabVerbes(2) = "fût " : TabVerbes(3) = "fût " : TabVerbes(4) = "fussions " : TabVerbes(5) = "fussiez " : TabVerbes(6) = "fussent " : TabVerbes(7) = "fussent "
        TabPronoms(0) = "je " + vbTab + vbTab : TabPronoms(1) = "tu " + vbTab + vbTab : TabPronoms(2) = "il, on " + vbTab : TabPronoms(3) = "elle " + vbTab + vbTab : TabPronoms(4) = "nous " + vbTab : TabPronoms(5) = "vous " + vbTab : TabPronoms(6) = "ils " + vbTab + vbTab : TabPronoms(7) = "elles " + vbTab
        Conjug = ""
        For i = 0 To 2
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & vbCrLf
        Next
        Pronom = TabPronoms(3)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            Pronom = TabPronoms(i)
            Conjug = Conjug & Pronom & vbTab & TabVerbes(i) & participe.Text & "s" & vbCrLf
        Next
        Pronom = TabPronoms(7)
        Conjug = Conjug & Pronom & vbTab & TabVerbes(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = Conjug
        i = 1
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, TabVerbes(j))
            n = TabVerbes(j).Length
            Conjugaison.Select(i - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes TroisiemeAller first, then this form.
        TroisiemeAller.Close()
        Me.Close()
    End Sub

End Class
