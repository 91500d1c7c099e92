''' <summary>
''' Form that conjugates a verb pattern, chosen from the Verbes list, in French, writing the result
''' into the Conjugaison rich text box and colouring part of each line. Selecting a verb or
''' activating the form fills premiereL, derniereL, radical, infinitif and participe from
''' Aconjuguer. Each tense button then reads those fields. Simple tenses join a pronoun, the radical
''' and a padded ending. Compound tenses choose between an avoir set and an être set by whether the
''' entry ends in "*", and the être set adds agreement endings to the participle. The colouring
''' steps rely on the text just written, so the text must be assigned before any selection is made.
''' </summary>
Public Class TroisiemeSentir
    ' Déclaration des variables
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the selected entry; "*" selects the être auxiliary in the compound tenses
    ''' and is removed from the infinitive.
    ''' </summary>
    Dim derniereL As String
    ''' <summary>
    ''' Index 6, "j' ", is used in place of index 0 when the verb starts with a vowel; tabs pad the
    ''' pronouns so the verb forms line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, elle, on ", "nous " & (vbTab), "vous " & (vbTab), "ils, elles " & (vbTab), "j' " & (vbTab) & (vbTab)}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Déclaration des variables
        Dim terminaison() As String = {"s   ", "s   ", "t   ", "tons", "tez ", "tent"}
        Dim i As Integer
        Dim leNouveauTexte As String = ""

        ' Boucle pour afficher la conjugaison au présent
        For i = 0 To 5
            ' The elided pronoun applies only to the first row (i = 0); Or is used without
            ' short-circuit, which makes no difference here because each test only compares
            ' strings.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leNouveauTexte = leNouveauTexte & pronom(6) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            Else
                leNouveauTexte = leNouveauTexte & pronom(i) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            End If
        Next

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        ' The RichTextBox keeps each line break as a single LF, so an LF at 1-based position i is
        ' at 0-based i-1, and the four-character ending fills 0-based i-5 to i-2. For example,
        ' "je" plus three tabs (5 characters) followed by radical "sen" puts "s   " at 8..11 and
        ' the LF at 12; InStr returns 13, and Select(8, 4) colours the ending.
        i = 1
        ' Each search starts one character after the previous LF; the loop stops when InStr
        ' returns 0 after the last line.
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Déclaration des variables
        Dim terminaison() As String = {"tais  ", "tais  ", "tait  ", "tions ", "tiez  ", "taient"}
        Dim i As Integer
        Dim leNouveauTexte As String = ""

        ' Boucle pour afficher la conjugaison à l'imparfait
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leNouveauTexte = leNouveauTexte & pronom(6) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            Else
                leNouveauTexte = leNouveauTexte & pronom(i) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            End If
        Next

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' The same arithmetic as the present tense, but with a six-character width: the ending
            ' ends just before the LF, so it starts seven positions back in 1-based terms.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Déclaration des variables
        Dim terminaison() As String = {"tirai ", "tiras ", "tira  ", "tirons", "tirez ", "tiront"}
        Dim i As Integer
        Dim leNouveauTexte As String = ""

        ' Boucle pour afficher la conjugaison au futur
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leNouveauTexte = leNouveauTexte & pronom(6) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            Else
                leNouveauTexte = leNouveauTexte & pronom(i) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            End If
        Next

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Déclaration des variables
        Dim terminaison() As String = {"s   ", "tons", "tez "}
        Dim i As Integer
        Dim leNouveauTexte As String = ""

        ' Boucle pour afficher la conjugaison à l'impératif
        For i = 0 To 2
            ' Each line is only the radical plus a four-character ending, so the LF-based
            ' colouring from the present tense still applies unchanged.
            leNouveauTexte = leNouveauTexte & radical.Text & terminaison(i) & (vbCrLf)
        Next

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Déclaration des variables
        Dim terminaison() As String = {"tis   ", "tis   ", "tit   ", "tîmes ", "tîtes ", "tirent"}
        Dim i As Integer
        Dim leNouveauTexte As String
        Dim lequel As String

        lequel = radical.Text.Substring(0, Len(radical.Text) - 1)
        leNouveauTexte = ""
        ' Boucle pour afficher la conjugaison au passé simple
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leNouveauTexte = leNouveauTexte & pronom(6) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            Else
                leNouveauTexte = leNouveauTexte & pronom(i) & (vbTab) & radical.Text & terminaison(i) & (vbCrLf)
            End If
        Next

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Déclaration des variables
        Dim compos() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        ' Eight subjects in the same order as compos; the first is "je" because "suis" begins with
        ' a consonant.
        Dim sujet() As String = {"je " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, on " & (vbTab), "elle " & (vbTab) & (vbTab), "nous " & (vbTab), "vous " & (vbTab), "ils " & (vbTab) & (vbTab), "elles " & (vbTab)}
        Dim transitiv() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' Six subjects for the avoir forms; the first is elided because every avoir form begins
        ' with a vowel.
        Dim sujett() As String = {"j' " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, elle, on ", "nous " & (vbTab), "vous " & (vbTab), "ils, elles " & (vbTab)}

        Dim leNouveauTexte As String = ""
        Dim i, j, a As Integer

        ' Boucle pour afficher la conjugaison au passé composé
        If derniereL <> "*" Then
            For i = 0 To 5
                leNouveauTexte = leNouveauTexte & sujett(i) & (vbTab) & transitiv(i) & (participe.Text) & (vbCrLf)
            Next
        Else
            ' Rows 0 to 2 (je, tu, il/on) take the bare participle; row 3 (elle) adds "e", rows 4
            ' to 6 add "s", and row 7 (elles) adds "es".
            For i = 0 To 2
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(3) & (vbTab) & compos(3) & (participe.Text) & "e" & (vbCrLf)
            For i = 4 To 6
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & "s" & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(7) & (vbTab) & compos(7) & (participe.Text) & "es" & (vbCrLf)
        End If

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        ' The auxiliaries are found in row order, and each search starts just after the previous
        ' match. Because of this, repeated forms such as "est " and "sont " match the next row,
        ' not the first one again. Select uses j - 1 to turn InStr's 1-based position into the
        ' 0-based index the box expects.
        j = 1
        If derniereL <> "*" Then
            For a = 0 To 5
                j = InStr(j + 1, Conjugaison.Text, transitiv(a))
                i = transitiv(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For a = 0 To 7
                j = InStr(j + 1, Conjugaison.Text, compos(a))
                i = compos(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Déclaration des variables
        Dim compos() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' Unlike the passé composé, the first subject here is "j' " because "étais" begins with a
        ' vowel.
        Dim sujet() As String = {"j' " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, on " & (vbTab), "elle " & (vbTab) & (vbTab), "nous " & (vbTab), "vous " & (vbTab), "ils " & (vbTab) & (vbTab), "elles " & (vbTab)}
        Dim transitiv() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim sujett() As String = {"j' " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, elle, on ", "nous " & (vbTab), "vous " & (vbTab), "ils, elles " & (vbTab)}
        Dim leNouveauTexte As String = ""
        Dim i, j, a As Integer

        ' Boucle pour afficher la conjugaison au plus-que-parfait
        If derniereL <> "*" Then
            For i = 0 To 5
                leNouveauTexte = leNouveauTexte & sujett(i) & (vbTab) & transitiv(i) & (participe.Text) & (vbCrLf)
            Next
        Else
            For i = 0 To 2
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(3) & (vbTab) & compos(3) & (participe.Text) & "e" & (vbCrLf)
            For i = 4 To 6
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & "s" & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(7) & (vbTab) & compos(7) & (participe.Text) & "es" & (vbCrLf)
        End If

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        ' The same forward search as in the passé composé: repeated forms such as "avais " and
        ' "était " are matched in row order because each search starts past the last match.
        j = 1
        If derniereL <> "*" Then
            For a = 0 To 5
                j = InStr(j + 1, Conjugaison.Text, transitiv(a))
                i = transitiv(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For a = 0 To 7
                j = InStr(j + 1, Conjugaison.Text, compos(a))
                i = compos(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Déclaration des variables
        Dim compos() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim sujet() As String = {"je " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, on " & (vbTab), "elle " & (vbTab) & (vbTab), "nous " & (vbTab), "vous " & (vbTab), "ils " & (vbTab) & (vbTab), "elles " & (vbTab)}
        ' The first avoir form "eus" begins with a vowel, which is why sujett starts with "j' ".
        Dim transitiv() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim sujett() As String = {"j' " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, elle, on ", "nous " & (vbTab), "vous " & (vbTab), "ils, elles " & (vbTab)}
        Dim leNouveauTexte As String = ""
        Dim i, j, a As Integer

        ' Boucle pour afficher la conjugaison au passé antérieur
        If derniereL <> "*" Then
            For i = 0 To 5
                leNouveauTexte = leNouveauTexte & sujett(i) & (vbTab) & transitiv(i) & (participe.Text) & (vbCrLf)
            Next
        Else
            For i = 0 To 2
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(3) & (vbTab) & compos(3) & (participe.Text) & "e" & (vbCrLf)
            For i = 4 To 6
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & "s" & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(7) & (vbTab) & compos(7) & (participe.Text) & "es" & (vbCrLf)
        End If

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        j = 1
        If derniereL <> "*" Then
            For a = 0 To 5
                j = InStr(j + 1, Conjugaison.Text, transitiv(a))
                i = transitiv(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For a = 0 To 7
                j = InStr(j + 1, Conjugaison.Text, compos(a))
                i = compos(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Déclaration des variables
        Dim compos() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim sujet() As String = {"je " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, on " & (vbTab), "elle " & (vbTab) & (vbTab), "nous " & (vbTab), "vous " & (vbTab), "ils " & (vbTab) & (vbTab), "elles " & (vbTab)}
        Dim transitiv() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim sujett() As String = {"j' " & (vbTab) & (vbTab), "tu " & (vbTab) & (vbTab), "il, elle, on ", "nous " & (vbTab), "vous " & (vbTab), "ils, elles " & (vbTab)}
        Dim leNouveauTexte As String = ""
        Dim i, j, a As Integer

        ' Boucle pour afficher la conjugaison au futur antérieur
        If derniereL <> "*" Then
            For i = 0 To 5
                leNouveauTexte = leNouveauTexte & sujett(i) & (vbTab) & transitiv(i) & (participe.Text) & (vbCrLf)
            Next
        Else
            For i = 0 To 2
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(3) & (vbTab) & compos(3) & (participe.Text) & "e" & (vbCrLf)
            For i = 4 To 6
                leNouveauTexte = leNouveauTexte & sujet(i) & (vbTab) & compos(i) & (participe.Text) & "s" & (vbCrLf)
            Next
            leNouveauTexte = leNouveauTexte & sujet(7) & (vbTab) & compos(7) & (participe.Text) & "es" & (vbCrLf)
        End If

        ' Afficher le nouveau texte et le colorier au bon endroit
        Conjugaison.Text = leNouveauTexte
        ' The same ordered search and 1-based to 0-based conversion as in the other compound
        ' tenses.
        j = 1
        If derniereL <> "*" Then
            For a = 0 To 5
                j = InStr(j + 1, Conjugaison.Text, transitiv(a))
                i = transitiv(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For a = 0 To 7
                j = InStr(j + 1, Conjugaison.Text, compos(a))
                i = compos(a).Length
                Conjugaison.Select(j - 1, i)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer holds the selected entry and is also read by the Activated handler, so both
        ' handlers derive the same fields from it.
        Aconjuguer = Verbes.SelectedItem.ToString
        derniereL = Aconjuguer.Substring(Len(Aconjuguer) - 1, 1)
        If derniereL = "*" Then
            ' The trailing "*" marker is removed to get the infinitive; for example, an entry
            ' "partir*" gives infinitif "partir" and derniereL "*".
            infinitif.Text = Aconjuguer.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Aconjuguer
        End If
        ' The radical is the infinitive minus its last three characters: "partir" gives "par", and
        ' "parti" is then built as the participle. An infinitive shorter than three characters
        ' makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "ti"
        ' Only the first character is kept; it is compared with lowercase vowels and "é" in the
        ' simple tenses.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeSentir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeats the selection handler's derivation each time the form becomes active, so the
        ' fields match Aconjuguer even when no item has been picked in Verbes. An empty Aconjuguer
        ' makes Substring throw.
        derniereL = Aconjuguer.Substring(Len(Aconjuguer) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Aconjuguer.Substring(0, Len(Aconjuguer) - 1)
        Else
            infinitif.Text = Aconjuguer
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "ti"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the TroisiemeSentirS form, which has its own handlers for the subjunctive.
        TroisiemeSentirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion form is closed before this one, so both forms close together.
        TroisiemeSentirS.Close()
        Me.Close()
    End Sub
End Class
