Public Class TroisiemeAcquerir

    ''' <summary>
    ''' First character of the infinitive. While it is still Nothing no comparison matches, so the
    ''' first row uses je.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Index 6 is the elided form used before a vowel. The tab counts differ so the columns line
    ''' up.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        ' détermine la terminaison
        fincar(0) = "iers  "
        fincar(1) = "iers  "
        fincar(2) = "iert  "
        fincar(3) = "érons "   ' les espaces servent à aligner avec imparfait
        fincar(4) = "érez  "
        fincar(5) = "ièrent"
        ' détermine la conjugaison pour le temps présent
        str = ""
        For i = 0 To 5
            ' Only the first row takes the elided j', and only when the infinitive starts with a
            ' lowercase a, e, i, o, u or é. Of the listed verbs, only acquérir does.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then str = str & pronom(6) & Chr(9) & radical.Text & fincar(i) & vbCrLf Else str = str & pronom(i) & Chr(9) & radical.Text & fincar(i) & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en rouge des terminaisons
        i = 1                                        ' Lit la chaîne cherchée
        ' A nonzero i counts as True. Starting at 1 makes the first search begin at character 2,
        ' and InStr returning 0 after the last row ends the loop.
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            If i = 0 Then Exit Do
            ' Every ending is padded to 6 characters so one offset serves all rows. The box keeps
            ' each break as a lone LF, so the ending ends just before it: with the LF at 1-based
            ' position 20, Select(13, 6) covers 0-based characters 13 to 18.
            Conjugaison.Select(i - 7, 6)    '6 est la longueur de la terminaison
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        ' détermine la terminaison
        fincar(0) = "érais  "
        fincar(1) = "érais  "
        fincar(2) = "érait  "
        fincar(3) = "érions "
        fincar(4) = "ériez  "
        fincar(5) = "éraient"
        ' détermine la conjugaison pour le temps imparfait
        str = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then str = str & pronom(6) & Chr(9) & radical.Text & fincar(i) & vbCrLf Else str = str & pronom(i) & Chr(9) & radical.Text & fincar(i) & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en rouge des terminaisons
        i = 1                                        ' Lit la chaîne cherchée
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)    '7 est la longueur de la terminaison
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        ' détermine la terminaison
        fincar(0) = "errai "
        fincar(1) = "erras "
        fincar(2) = "erra  "
        fincar(3) = "errons"
        fincar(4) = "errez "
        fincar(5) = "erront"
        ' détermine la conjugaison pour le temps futur
        str = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then str = str & pronom(6) & Chr(9) & radical.Text & fincar(i) & vbCrLf Else str = str & pronom(i) & Chr(9) & radical.Text & fincar(i) & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en rouge des terminaisons
        i = 1                                        ' Lit la chaîne cherchée
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 7, 6)    '6 est la longueur de la terminaison
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim fincar(0 To 2) As String
        Dim str As String
        ' détermine la terminaison
        fincar(0) = "iers "
        fincar(1) = "érons"
        fincar(2) = "érez "
        ' détermine la conjugaison pour le mode impératif
        str = ""
        For i = 0 To 2
            str = str & radical.Text & fincar(i) & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en rouge des terminaisons
        i = 1                                        ' Lit la chaîne cherchée
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)    '5 est la longueur de la terminaison
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim fincar(0 To 5) As String
        Dim str, str1 As String
        'détermine la terminaison de conjugaison pour le mode passé simple
        fincar(0) = "is   "
        fincar(1) = "is   "
        fincar(2) = "it   "
        fincar(3) = "îmes "   ' les espaces servent à aligner avec imparfait
        fincar(4) = "îtes "
        fincar(5) = "irent"
        str = radical.Text.Substring(0, (Len(radical.Text) - 1))   ' radical sans sa dernière lettre
        str1 = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then str1 = str1 & pronom(6) & Chr(9) & radical.Text & fincar(i) & vbCrLf Else str1 = str1 & pronom(i) & Chr(9) & radical.Text & fincar(i) & vbCrLf
        Next
        Conjugaison.Text = str1
        ' Mise en rouge des terminaisons
        i = 1                                        ' Lit la chaîne cherchée
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)    '5 est la longueur de la terminaison
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim i, j, k As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        Dim pronomP(0 To 5) As String
        'détermine la terminaison de conjugaison pour le mode passé composé
        ' ex "je" suivi de l'auxiliaire avoir
        fincar(0) = "ai "
        fincar(1) = "as "
        ' The trailing space is part of the blue width and keeps "a " from matching the a that
        ' starts acquis.
        fincar(2) = "a "
        fincar(3) = "avons "
        fincar(4) = "avez "
        fincar(5) = "ont "
        ' Always j' here, since every form of avoir starts with a vowel.
        pronomP(0) = "j' " & Chr(9) & Chr(9)
        pronomP(1) = "tu " & Chr(9) & Chr(9)
        pronomP(2) = "il, elle, on "
        pronomP(3) = "nous " & Chr(9)
        pronomP(4) = "vous " & Chr(9)
        pronomP(5) = "ils, elles " & Chr(9)
        str = ""
        For i = 0 To 5
            str = str & pronomP(i) & Chr(9) & fincar(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en bleu de l'auxiliaire
        i = 1                                        ' Lit la chaîne cherchée et j lit le tableau
        For j = 0 To 5
            ' Each search starts just after the previous match, so the forms are found row by row
            ' in order. If a form is not found, InStr gives 0 and Select(-1, k) raises
            ' ArgumentOutOfRangeException.
            i = InStr(i + 1, Conjugaison.Text, fincar(j))   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            k = fincar(j).Length               ' lit la longueur de la chaîne de l'auxiliaire
            Conjugaison.Select(i - 1, k)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, j, k As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        Dim pronomP(0 To 5) As String
        ' Même code, ici l'auxiliaire est conjugué à l'imparfait
        fincar(0) = "avais "
        fincar(1) = "avais "
        fincar(2) = "avait "
        fincar(3) = "avions "
        fincar(4) = "aviez "
        fincar(5) = "avaient "
        pronomP(0) = "j' " & Chr(9) & Chr(9)
        pronomP(1) = "tu " & Chr(9) & Chr(9)
        pronomP(2) = "il, elle, on "
        pronomP(3) = "nous " & Chr(9)
        pronomP(4) = "vous " & Chr(9)
        pronomP(5) = "ils, elles " & Chr(9)
        str = ""
        For i = 0 To 5
            str = str & pronomP(i) & Chr(9) & fincar(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en bleu de l'auxiliaire
        i = 1                                        ' Lit la chaîne cherchée et j lit le tableau
        For j = 0 To 5
            ' avais appears twice, and starting after the previous match puts the second one on
            ' row 2.
            i = InStr(i + 1, Conjugaison.Text, fincar(j))   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            k = fincar(j).Length               ' lit la longueur de la chaîne de l'auxiliaire
            Conjugaison.Select(i - 1, k)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i, j, k As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        Dim pronomP(0 To 5) As String
        ' Même code, ici l'auxiliaire est conjugué au passé simple
        fincar(0) = "eus "
        fincar(1) = "eus "
        fincar(2) = "eut "
        fincar(3) = "eûmes "
        fincar(4) = "eûtes "
        fincar(5) = "eurent "
        pronomP(0) = "j' " & Chr(9) & Chr(9)
        pronomP(1) = "tu " & Chr(9) & Chr(9)
        pronomP(2) = "il, elle, on "
        pronomP(3) = "nous " & Chr(9)
        pronomP(4) = "vous " & Chr(9)
        pronomP(5) = "ils, elles " & Chr(9)
        str = ""
        For i = 0 To 5
            str = str & pronomP(i) & Chr(9) & fincar(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en bleu de l'auxiliaire
        i = 1                                        ' Lit la chaîne cherchée et j lit le tableau
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, fincar(j))   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            k = fincar(j).Length               ' lit la longueur de la chaîne de l'auxiliaire
            Conjugaison.Select(i - 1, k)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i, j, k As Integer
        Dim fincar(0 To 5) As String
        Dim str As String
        Dim pronomP(0 To 5) As String
        ' Même code, ici l'auxiliaire est conjugué au futur simple
        fincar(0) = "aurai "
        fincar(1) = "auras "
        fincar(2) = "aura "
        fincar(3) = "aurons "
        fincar(4) = "aurez "
        fincar(5) = "auront "
        pronomP(0) = "j' " & Chr(9) & Chr(9)
        pronomP(1) = "tu " & Chr(9) & Chr(9)
        pronomP(2) = "il, elle, on "
        pronomP(3) = "nous " & Chr(9)
        pronomP(4) = "vous " & Chr(9)
        pronomP(5) = "ils, elles " & Chr(9)
        str = ""
        For i = 0 To 5
            str = str & pronomP(i) & Chr(9) & fincar(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = str
        ' Mise en bleu de l'auxiliaire
        i = 1                                        ' Lit la chaîne cherchée et j lit le tableau
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, fincar(j))   ' cherche dans l'objet nommé TextBox, car ici TextBox peut recevoir plusieurs lignes (Multiline = true). 
            k = fincar(j).Length               ' lit la longueur de la chaîne de l'auxiliaire
            Conjugaison.Select(i - 1, k)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stored in the shared module so Activated reloads this same verb when the window comes
        ' back to the front.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' acquérir (8 letters) gives acqu and reconquérir gives reconqu. An infinitive shorter
        ' than 4 characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 4))   ' soustrait les quatre lettres de la terminaison de l'infinitif 
        ' acqu & is gives acquis, the participle used by the compound tenses.
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub TroisiemeAcquerir_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the labels and premiereL are rebuilt from the shared value
        ' each time.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 4))   ' soustrait les quatre lettres de la terminaison de l'infinitif 
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeAcquerirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive screen first so it does not stay open once this verb is closed.
        TroisiemeAcquerirS.Close()
        Me.Close()
    End Sub
End Class
