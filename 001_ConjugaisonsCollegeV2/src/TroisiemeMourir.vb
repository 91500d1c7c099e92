''' <summary>
''' Shows one tense at a time of a verb conjugated like mourir in the Conjugaison box. Each tense
''' button builds a tab-aligned block of pronoun and verb rows ending in CR LF, writes it to the
''' box, then colours part of each row through Select and SelectionColor. Simple tenses use
''' hard-coded full forms and colour in red everything after the first letter, found by counting
''' back from each line feed. Compound tenses join a form of être to participe.Text with agreement
''' endings and colour the auxiliary in blue. The Activated handler fills infinitif, radical and
''' participe from Aconjuguer before any button is used, and the last two buttons open the
''' subjunctive form or close both forms.
''' </summary>
Public Class TroisiemeMourir

    ''' <summary>
    ''' Forms are padded with spaces to seven characters so that one fixed offset from each line
    ''' feed lands on the same span in every row; changing a form's width means changing the Select
    ''' arguments below.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim Posi As Integer
        Dim Verbe(5) As String
        Dim Terms(5) As String
        Dim Total As String = ""
        Verbe(0) = "meurs  "
        Verbe(1) = "meurs  "
        Verbe(2) = "meurt  "
        Verbe(3) = "mourons"
        Verbe(4) = "mourez "
        Verbe(5) = "meurent"
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        ' This label is longer than the others, so it gets no tab of its own and still lines up
        ' with the form column.
        Terms(2) = "il, elle, on "
        Terms(3) = "nous " + Chr(9)
        Terms(4) = "vous " + Chr(9)
        Terms(5) = "ils, elles " + Chr(9)
        For i = 0 To 5
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + Chr(13) + Chr(10)
        Next
        Conjugaison.Text = Total

        ' Posi starts at 1 so the first search begins at position 2. Each later search starts just
        ' past the previous line feed, and a result of 0 ends the loop after the last row.
        Posi = 1
        Do While Posi <> 0
            Posi = InStr(1 + Posi, Conjugaison.Text, Chr(10))
            If Posi = 0 Then Exit Do
            ' InStr is 1-based while Select is 0-based. If the box holds each line break as the
            ' lone LF, a line feed found at P puts the form at P-8 to P-2, so starting at P-7 for
            ' 6 characters skips the first letter, e.g. colouring "eurs  " of "meurs  ".
            Conjugaison.Select(Posi - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim Posi As Integer
        Dim Verbe(5) As String
        Dim Terms(5) As String
        Dim Total As String = ""
        Verbe(0) = "mourais  "
        Verbe(1) = "mourais  "
        Verbe(2) = "mourait  "
        Verbe(3) = "mourions "
        Verbe(4) = "mouriez  "
        Verbe(5) = "mouraient"
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, elle, on "
        Terms(3) = "nous " + Chr(9)
        Terms(4) = "vous " + Chr(9)
        Terms(5) = "ils, elles " + Chr(9)
        For i = 0 To 5
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + Chr(13) + Chr(10)
        Next
        Conjugaison.Text = Total

        Posi = 1
        Do While Posi <> 0
            Posi = InStr(1 + Posi, Conjugaison.Text, Chr(10))
            If Posi = 0 Then Exit Do
            ' The forms are nine characters wide, so the offsets are one larger than in the
            ' present: P-9 for 8 characters colours e.g. "ourais  " after the "m".
            Conjugaison.Select(Posi - 9, 8)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim Posi As Integer
        Dim Verbe(5) As String
        Dim Terms(5) As String
        Dim Total As String = ""
        Verbe(0) = "mourrai "
        Verbe(1) = "mourras "
        Verbe(2) = "mourra  "
        Verbe(3) = "mourrons"
        Verbe(4) = "mourrez "
        Verbe(5) = "mourront"
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, elle, on "
        Terms(3) = "nous " + Chr(9)
        Terms(4) = "vous " + Chr(9)
        Terms(5) = "ils, elles " + Chr(9)
        For i = 0 To 5
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + Chr(13) + Chr(10)
        Next
        Conjugaison.Text = Total

        Posi = 1
        Do While Posi <> 0
            Posi = InStr(1 + Posi, Conjugaison.Text, Chr(10))
            If Posi = 0 Then Exit Do
            ' The forms are eight characters wide: P-8 for 7 characters colours e.g. "ourrai " and
            ' leaves out the first letter.
            Conjugaison.Select(Posi - 8, 7)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim Posi As Integer
        ' The imperative has three persons and no pronoun column, so each row is just the padded
        ' form. Its seven-character width matches the present, which is why the same offsets are
        ' used.
        Dim Verbe(2) As String
        Dim Total As String = ""
        Verbe(0) = "meurs  "
        Verbe(1) = "mourons"
        Verbe(2) = "mourez "
        For i = 0 To 2
            Total = Total + Verbe(i) + Chr(13) + Chr(10)
        Next
        Conjugaison.Text = Total

        Posi = 1
        Do While Posi <> 0
            Posi = InStr(1 + Posi, Conjugaison.Text, Chr(10))
            If Posi = 0 Then Exit Do
            Conjugaison.Select(Posi - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim Posi As Integer
        Dim Verbe(5) As String
        Dim Terms(5) As String
        Dim Total As String = ""
        ' The forms are padded to nine characters like the imperfect, so P-9 for 8 characters
        ' colours e.g. "ourûmes " after the first letter.
        Verbe(0) = "mourus   "
        Verbe(1) = "mourus   "
        Verbe(2) = "mourut   "
        Verbe(3) = "mourûmes "
        Verbe(4) = "mourûtes "
        Verbe(5) = "moururent"
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, elle, on "
        Terms(3) = "nous " + Chr(9)
        Terms(4) = "vous " + Chr(9)
        Terms(5) = "ils, elles " + Chr(9)
        For i = 0 To 5
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + Chr(13) + Chr(10)
        Next
        Conjugaison.Text = Total

        Posi = 1
        Do While Posi <> 0
            Posi = InStr(1 + Posi, Conjugaison.Text, Chr(10))
            If Posi = 0 Then Exit Do
            Conjugaison.Select(Posi - 9, 8)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub


    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Eight rows, because il/on and elle, and ils and elles, are listed separately so the
        ' participle can agree.
        Dim Verbe(7) As String
        Dim Terms(7) As String
        Dim Total As String = ""
        Dim PosiTest, Longueur, i As Integer
        Verbe(0) = "suis "
        Verbe(1) = "es "
        Verbe(2) = "est "
        Verbe(3) = "est "
        Verbe(4) = "sommes "
        Verbe(5) = "êtes "
        Verbe(6) = "sont "
        Verbe(7) = "sont "
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, on " + Chr(9)
        Terms(3) = "elle " + Chr(9) + Chr(9)
        Terms(4) = "nous " + Chr(9)
        Terms(5) = "vous " + Chr(9)
        Terms(6) = "ils " + Chr(9) + Chr(9)
        Terms(7) = "elles " + Chr(9)
        ' Rows 0 to 2 take the bare participle, elle adds "e", nous, vous and ils add "s", and
        ' elles adds "es". With participe "mort" that gives mort, morte, morts and mortes.
        For i = 0 To 2
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text & Chr(13) + Chr(10)
        Next
        Total = Total + Terms(3) + Chr(9) + Verbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
        For i = 4 To 6
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(7) + Chr(9) + Verbe(7) + participe.Text & "es" + Chr(13) + Chr(10)

        Conjugaison.Text = Total

        ' Each auxiliary is searched in the box's own text starting one past the previous match,
        ' so repeated forms such as "est " and "sont " fall on successive rows. Positions then
        ' agree with what Select uses, and PosiTest - 1 turns InStr's 1-based result into Select's
        ' 0-based index.
        PosiTest = 1
        For i = 0 To 7
            PosiTest = InStr(PosiTest + 1, Conjugaison.Text, Verbe(i))
            ' The trailing space is part of the searched string, so it is coloured along with the
            ' auxiliary.
            Longueur = Verbe(i).Length
            Conjugaison.Select(PosiTest - 1, Longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Verbe(7) As String
        Dim Terms(7) As String
        Dim Total As String = ""
        Dim PosiTest, Longueur, i As Integer
        ' Same layout, agreement endings and blue colouring as the passé composé, here with
        ' imperfect forms of être.
        Verbe(0) = "étais "
        Verbe(1) = "étais "
        Verbe(2) = "était "
        Verbe(3) = "était "
        Verbe(4) = "étions "
        Verbe(5) = "étiez "
        Verbe(6) = "étaient "
        Verbe(7) = "étaient "
        Terms(0) = "j' " + Chr(9) + Chr(9)  ' IMPORTANT avec 2 Chr(9) car j'étais
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, on " + Chr(9)
        Terms(3) = "elle " + Chr(9) + Chr(9)
        Terms(4) = "nous " + Chr(9)
        Terms(5) = "vous " + Chr(9)
        Terms(6) = "ils " + Chr(9) + Chr(9)
        Terms(7) = "elles " + Chr(9)
        For i = 0 To 2
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(3) + Chr(9) + Verbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
        For i = 4 To 6
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(7) + Chr(9) + Verbe(7) + participe.Text & "es" + Chr(13) + Chr(10)

        Conjugaison.Text = Total

        PosiTest = 1
        For i = 0 To 7
            PosiTest = InStr(PosiTest + 1, Conjugaison.Text, Verbe(i))
            Longueur = Verbe(i).Length
            Conjugaison.Select(PosiTest - 1, Longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next

    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim Verbe(7) As String
        Dim Terms(7) As String
        Dim Total As String = ""
        Dim PosiTest, Longueur, i As Integer
        ' Fus and fut carry two trailing spaces. The whole padded string is what the search below
        ' matches and colours.
        Verbe(0) = "fus  "
        Verbe(1) = "fus  "
        Verbe(2) = "fut  "
        Verbe(3) = "fut  "
        Verbe(4) = "fûmes "
        Verbe(5) = "fûtes "
        Verbe(6) = "furent "
        Verbe(7) = "furent "
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, on " + Chr(9)
        Terms(3) = "elle " + Chr(9) + Chr(9)
        Terms(4) = "nous " + Chr(9)
        Terms(5) = "vous " + Chr(9)
        Terms(6) = "ils " + Chr(9) + Chr(9)
        Terms(7) = "elles " + Chr(9)
        For i = 0 To 2
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(3) + Chr(9) + Verbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
        For i = 4 To 6
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(7) + Chr(9) + Verbe(7) + participe.Text & "es" + Chr(13) + Chr(10)

        Conjugaison.Text = Total

        PosiTest = 1
        For i = 0 To 7
            PosiTest = InStr(PosiTest + 1, Conjugaison.Text, Verbe(i))
            Longueur = Verbe(i).Length
            Conjugaison.Select(PosiTest - 1, Longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next

    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim Verbe(7) As String
        Dim Terms(7) As String
        Dim Total As String = ""
        Dim PosiTest, Longueur, i As Integer
        ' "sera " cannot match inside "seras ", because the character after "sera" there is s. The
        ' row-by-row search therefore stays aligned with rows 2 and 3.
        Verbe(0) = "serai "
        Verbe(1) = "seras "
        Verbe(2) = "sera "
        Verbe(3) = "sera "
        Verbe(4) = "serons "
        Verbe(5) = "serez "
        Verbe(6) = "seront "
        Verbe(7) = "seront "
        Terms(0) = "je " + Chr(9) + Chr(9)
        Terms(1) = "tu " + Chr(9) + Chr(9)
        Terms(2) = "il, on " + Chr(9)
        Terms(3) = "elle " + Chr(9) + Chr(9)
        Terms(4) = "nous " + Chr(9)
        Terms(5) = "vous " + Chr(9)
        Terms(6) = "ils " + Chr(9) + Chr(9)
        Terms(7) = "elles " + Chr(9)
        For i = 0 To 2
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(3) + Chr(9) + Verbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
        For i = 4 To 6
            Total = Total + Terms(i) + Chr(9) + Verbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
        Next
        Total = Total + Terms(7) + Chr(9) + Verbe(7) + participe.Text & "es" + Chr(13) + Chr(10)

        Conjugaison.Text = Total

        PosiTest = 1
        For i = 0 To 7
            PosiTest = InStr(PosiTest + 1, Conjugaison.Text, Verbe(i))
            Longueur = Verbe(i).Length
            Conjugaison.Select(PosiTest - 1, Longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' Reset on every activation to the infinitive's first character.
    ''' </summary>
    Dim premiereL As String  ' Première lettre du verbe à conjuguer
    ''' <summary>
    ''' Runs each time the form becomes active, e.g. on returning from the subjunctive form, so the
    ''' fields are recomputed from Aconjuguer. The compound-tense buttons read participe.Text, so
    ''' they rely on this having run.
    ''' </summary>
    Private Sub TroisiemeMourir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        ' Drops the last five characters. For "mourir" (6 characters) the radical is "m" and the
        ' participle below becomes "mort". An infinitive shorter than five characters makes
        ' Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text + "ort"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form through its default instance, and this form stays open beside
        ' it.
        TroisiemeMourirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeMourirS.Close() ' Fermer le subjonctif au cas où il aurait été ouvert
        Me.Close()
    End Sub
End Class
