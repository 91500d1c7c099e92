''' <summary>
''' Builds French conjugation tables in the subjunctive and conditional for the verb stored in
''' ModuleTroisiemeGroupe.Aconjuguer, and shows them in the Conjugaison rich text box. The Activated
''' handler and the combo-box handler derive the same three values. The radical is the infinitive
''' minus its last four characters, the participle is the radical plus "ait", and premiereL holds
''' the first letter. The tense buttons read those values, so one of the two handlers must run
''' first. Simple tenses write pronoun, radical and a padded ending on each line and color each
''' ending red. Compound tenses write pronoun, an avoir form and the participle, and color the avoir
''' form blue.
''' </summary>
Public Class TRoisiemeFaireS

    'Variable permettant de savoir si les premieres lettres sont des voyelles
    Dim premiereL As String

    '******************************************
    'Conjugaison du temps présent du subjonctif
    '******************************************
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' The pronoun array has seven slots: 0 to 5 hold one per person, and slot 6 holds the
        ' elided "que j' ", which replaces slot 0 when the verb starts with a vowel.
        Dim sujoncVoyelle(6), conjug, Subjpres(5) As String
        Dim i As Integer

        ' Every ending is padded with spaces to exactly seven characters, because the red-coloring
        ' loop always selects a fixed seven-character span.
        Subjpres(0) = "asse   "
        Subjpres(1) = "asses  "
        Subjpres(2) = "asse   "
        Subjpres(3) = "assions"
        Subjpres(4) = "assiez "
        Subjpres(5) = "assent "

        ' The trailing tabs differ with the pronoun's length so that the verb column lines up
        ' across the six rows.
        sujoncVoyelle(0) = "que je " & vbTab & vbTab
        sujoncVoyelle(1) = "que tu " & vbTab & vbTab
        sujoncVoyelle(2) = "qu'il, elle, on "
        sujoncVoyelle(3) = "que nous " & vbTab
        sujoncVoyelle(4) = "que vous " & vbTab
        sujoncVoyelle(5) = "qu'ils, elles " & vbTab
        sujoncVoyelle(6) = "que j' " & vbTab & vbTab

        conjug = ""
        For i = 0 To 5
            ' Elision applies only to the first person. For "défaire", premiereL is "d", so "que
            ' je " stays, while an infinitive starting with "é" would take "que j' ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug + sujoncVoyelle(6) & vbTab & radical.Text & Subjpres(i) & vbNewLine
            Else
                conjug = conjug + sujoncVoyelle(i) & vbTab & radical.Text & Subjpres(i) & vbNewLine
            End If
        Next

        ' Each line ends with vbNewLine, and the loop below relies on a line feed closing every
        ' row, including the last one.
        Conjugaison.Text = conjug
        i = 1
        While i <> 0
            ' InStr is 1-based and starts one past the previous match, so each pass finds the next
            ' line feed. A result of 0 means no more rows, which ends the loop.
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' If a line feed sits at 1-based position 30, its 0-based index is 29, and Select(22,
            ' 7) covers indexes 22 to 28, the seven characters just before it, that is, the padded
            ' ending.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '*******************************
    'Conjugaison du temps imparfait
    '*******************************
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Same construction and red coloring as the present, but with imperfect subjunctive
        ' endings.
        Dim sujoncVoyelle(6), conjug, Subjimpar(5) As String
        Dim i As Integer

        Subjimpar(0) = "isse   "
        Subjimpar(1) = "isses  "
        ' The ending "ît" is padded with five spaces to keep the seven-character width that the
        ' coloring loop depends on.
        Subjimpar(2) = "ît     "
        Subjimpar(3) = "issions"
        Subjimpar(4) = "issiez "
        Subjimpar(5) = "issent "

        sujoncVoyelle(0) = "que je " & vbTab & vbTab
        sujoncVoyelle(1) = "que tu " & vbTab & vbTab
        sujoncVoyelle(2) = "qu'il, elle, on "
        sujoncVoyelle(3) = "que nous " & vbTab
        sujoncVoyelle(4) = "que vous " & vbTab
        sujoncVoyelle(5) = "qu'ils, elles " & vbTab
        sujoncVoyelle(6) = "que j' " & vbTab & vbTab

        conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug + sujoncVoyelle(6) & vbTab & radical.Text & Subjimpar(i) & vbNewLine
            Else
                conjug = conjug + sujoncVoyelle(i) & vbTab & radical.Text & Subjimpar(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = conjug
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '*********************************
    'Conjugaison du temps passé
    '*********************************
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' No vowel check is needed here, because every avoir form begins with a vowel, so the
        ' first row always uses "que j' ".
        Dim a(5) As String
        Dim Sujoncpasse(5), conjug As String
        Dim i, pos, y As Integer

        ' The trailing space in each form separates it from the participle and is included in the
        ' blue span.
        a(0) = "aie "
        a(1) = "aies "
        a(2) = "ait "
        a(3) = "ayons "
        a(4) = "ayez "
        a(5) = "aient "

        Sujoncpasse(0) = "que j' " & vbTab & vbTab
        Sujoncpasse(1) = "que tu " & vbTab & vbTab
        Sujoncpasse(2) = "qu'il, elle, on "
        Sujoncpasse(3) = "que nous " & vbTab
        Sujoncpasse(4) = "que vous " & vbTab
        Sujoncpasse(5) = "qu'ils, elles " & vbTab

        conjug = ""
        For i = 0 To 5
            conjug = conjug + Sujoncpasse(i) & vbTab & a(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = conjug
        'Coloriage du verbe avoir
        pos = 1
        ' pos moves to each match, so the next search starts just after it and the six forms are
        ' found in row order.
        For y = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, a(y), CompareMethod.Binary)
            i = a(y).Length
            ' pos - 1 turns the 1-based InStr position into the 0-based index that Select expects.
            Conjugaison.Select(pos - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '*********************************
    'Conjugaison du temps plus que parfait
    '*********************************

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim a(5) As String
        Dim Sujoncplusq(5), conjug As String
        Dim i, pos, y As Integer

        ' Same pattern as the passé, with the imperfect subjunctive of avoir as auxiliary.
        a(0) = "eusse "
        a(1) = "eusses "
        a(2) = "eût "
        a(3) = "eussions "
        a(4) = "eussiez "
        a(5) = "eussent "

        Sujoncplusq(0) = "que j' " & vbTab & vbTab
        Sujoncplusq(1) = "que tu " & vbTab & vbTab
        Sujoncplusq(2) = "qu'il, elle, on "
        Sujoncplusq(3) = "que nous " & vbTab
        Sujoncplusq(4) = "que vous " & vbTab
        Sujoncplusq(5) = "qu'ils, elles " & vbTab

        conjug = ""
        For i = 0 To 5
            conjug = conjug + Sujoncplusq(i) & vbTab & a(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = conjug
        'Coloriage du verbe avoir
        pos = 1
        For y = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, a(y), CompareMethod.Binary)
            i = a(y).Length
            Conjugaison.Select(pos - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '********************************************
    'Conjugaison du temps présent du conditionnel
    '********************************************
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Conditional present: it builds the radical and endings like the subjunctive but uses
        ' pronouns without "que", and the elided form in slot 6 is "j' ".
        Dim sujoncVoyelle(6), conjug, Condpres(5) As String
        Dim i As Integer

        ' "eraient" already fills seven characters. The shorter endings are padded with spaces to
        ' that width.
        Condpres(0) = "erais  "
        Condpres(1) = "erais  "
        Condpres(2) = "erait  "
        Condpres(3) = "erions "
        Condpres(4) = "eriez  "
        Condpres(5) = "eraient"

        sujoncVoyelle(0) = "je " & vbTab & vbTab
        sujoncVoyelle(1) = "tu " & vbTab & vbTab
        sujoncVoyelle(2) = "il, elle, on "
        sujoncVoyelle(3) = "nous " & vbTab
        sujoncVoyelle(4) = "vous " & vbTab
        sujoncVoyelle(5) = "ils, elles " & vbTab
        sujoncVoyelle(6) = "j' " & vbTab & vbTab

        conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug + sujoncVoyelle(6) & vbTab & radical.Text & Condpres(i) & vbNewLine
            Else
                conjug = conjug + sujoncVoyelle(i) & vbTab & radical.Text & Condpres(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = conjug
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '*********************************
    'Conjugaison du temps passé 1ere forme
    '*********************************
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Conditional past with the conditional of avoir as auxiliary, colored blue as in the
        ' other compound tenses.
        Dim a(5) As String
        Dim Sujoncpassec1(5), conjug As String
        Dim i, pos, y As Integer

        a(0) = "aurais "
        a(1) = "aurais "
        a(2) = "aurait "
        a(3) = "aurions "
        a(4) = "auriez "
        a(5) = "auraient "

        Sujoncpassec1(0) = "j' " & vbTab & vbTab
        Sujoncpassec1(1) = "tu " & vbTab & vbTab
        Sujoncpassec1(2) = "il, elle, on "
        Sujoncpassec1(3) = "nous " & vbTab
        Sujoncpassec1(4) = "vous " & vbTab
        Sujoncpassec1(5) = "ils, elles " & vbTab

        conjug = ""
        For i = 0 To 5
            conjug = conjug + Sujoncpassec1(i) & vbTab & a(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = conjug
        'Coloriage du verbe avoir
        pos = 1
        For y = 0 To 5
            ' "aurais " appears in rows 0 and 1. Because the second search starts one past the
            ' first match, it lands on row 1 instead of finding row 0 again.
            pos = InStr(pos + 1, Conjugaison.Text, a(y), CompareMethod.Binary)
            i = a(y).Length
            Conjugaison.Select(pos - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '*********************************
    'Conjugaison du temps passé 2eme forme 
    '*********************************
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Same auxiliary forms as the plus-que-parfait, written without "que".
        Dim a(5) As String
        Dim Sujoncpassec2(5), conjug As String
        Dim i, pos, y As Integer

        a(0) = "eusse "
        a(1) = "eusses "
        a(2) = "eût "
        a(3) = "eussions "
        a(4) = "eussiez "
        a(5) = "eussent "

        Sujoncpassec2(0) = "j' " & vbTab & vbTab
        Sujoncpassec2(1) = "tu " & vbTab & vbTab
        Sujoncpassec2(2) = "il, elle, on "
        Sujoncpassec2(3) = "nous " & vbTab
        Sujoncpassec2(4) = "vous " & vbTab
        Sujoncpassec2(5) = "ils, elles " & vbTab

        conjug = ""
        For i = 0 To 5
            conjug = conjug + Sujoncpassec2(i) & vbTab & a(i) & participe.Text & vbNewLine
        Next

        Conjugaison.Text = conjug
        'Coloriage du verbe avoir
        pos = 1
        For y = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, a(y), CompareMethod.Binary)
            i = a(y).Length
            Conjugaison.Select(pos - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '*******************************
    'Vérifie si la combobox verbe du troisieme groupe a été modifié
    '*******************************
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen verb is also written to the shared module field so that the Activated handler
        ' restores this verb when the form regains focus. The Substring calls below throw for an
        ' infinitive shorter than four characters.
        infinitif.Text = Verbes.SelectedItem.ToString

        'Enregistre la valeur du verbe choisi pour le passer lors de l'activation
        'Ainsi le bon verbe sera conjugué
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text

        'Extraction du radical
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)

        'Participe passé
        participe.Text = radical.Text & "ait"

        'Extraction de la premiere lettre de l'infinitif
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    '*******************************
    'Verbes au moment de leur ouverture
    '*******************************
    Private Sub TroisiemeFaireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'infinitif reprend directement le dernier verbe choisi
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer

        'Radical prend infinitif
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)

        'Participe passé
        participe.Text = radical.Text & "ait"

        'Extraction de la premiere lettre de l'infinitif
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    '*******************************
    'Permet de fermer le formulaire correspondant au verbe
    '*******************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeFaire form through its My.Forms default instance, then closes this
        ' form.
        My.Forms.TroisiemeFaire.Close()
        Me.Close()
    End Sub
End Class
