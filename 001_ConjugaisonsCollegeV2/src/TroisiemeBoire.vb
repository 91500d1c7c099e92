''' <summary>
''' Shows conjugation tables for verbs following the boire pattern. Each simple-tense button builds
''' rows from a pronoun, the radical and a padded ending, writes them into Conjugaison, then colours
''' each ending red by working back from each line break. The compound-tense buttons pair a pronoun
''' with a form of avoir and the participle, and colour the auxiliary blue. The radical, participle
''' and first letter are derived from the infinitive when a verb is picked in Verbes and again when
''' the form is activated. On activation the infinitive is read back from
''' ModuleTroisiemeGroupe.Aconjuguer, so the tense buttons depend on one of those two handlers
''' having run first.
''' </summary>
Public Class TroisiemeBoire
    Dim premiereL As String
    ''' <summary>
    ''' Indices 0 to 5 are the six persons in order and index 6 is the elided first person used
    ''' before a vowel. The tabs line the conjugated forms up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to six characters so that each row ends in a fixed-width block.
        ' The highlighting loop below relies on that fixed width.
        Dim terminaison() As String = {"ois   ", "ois   ", "oit   ", "uvons ", "uvez  ", "oivent"}
        Dim Texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            ' Elision applies only to the first row, and only for the listed lowercase vowels. If
            ' premiereL has not been set yet, none of the comparisons match and "je" is used.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Texte = Texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine
            Else
                Texte = Texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine
            End If
        Next i
        Conjugaison.Text = Texte
        ' Starting at 1 makes the first search begin at character 2. Each later search starts just
        ' past the previous line break, so every row is visited once before InStr returns 0.
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' The offsets assume each row ends in a single LF in the control's text. For the row
            ' "je" plus three tabs, "b" and "ois   ", the LF sits at 1-based position 14, so
            ' Select(7, 6) covers the ending at 0-based 7 to 12.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub


    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to seven characters to fit the longest one, "uvaient", so the
        ' selection below is widened by one compared with the present tense.
        Dim terminaison() As String = {"uvais  ", "uvais  ", "uvait  ", "uvions ", "uviez  ", "uvaient"}
        Dim Texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Texte = Texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine
            Else
                Texte = Texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine
            End If
        Next i
        Conjugaison.Text = Texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' The LF at 1-based position i is preceded by the seven-character ending, which starts
            ' at 0-based i minus 8.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim terminaison() As String = {"oirai ", "oiras ", "oira  ", "oirons", "oirez ", "oiront"}
        Dim Texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Texte = Texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine
            Else
                Texte = Texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine
            End If
        Next i
        Conjugaison.Text = Texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' The imperative has only three forms, and the rows carry no pronoun.
        Dim terminaison() As String = {"ois  ", "uvons", "uvez "}
        Dim Texte As String = ""
        Dim i As Integer
        For i = 0 To 2
            Texte = Texte & radical.Text & terminaison(i) & vbNewLine
        Next i
        Conjugaison.Text = Texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' Each row here is just the radical plus a five-character ending before the LF, so the
            ' ending starts at i minus 6.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim terminaison() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim radI As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim Texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' The ending is appended to the full radical, so "b" gives "bus", "but" and so on.
                ' The endings are five characters wide, which matches Select(i - 6, 5) below.
                Texte = Texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine
            Else
                Texte = Texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine
            End If
        Next i
        Conjugaison.Text = Texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim Avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first row is always elided because every auxiliary form in this tense begins with a
        ' vowel. This local array is separate from the shared ModuleTroisiemeGroupe.Aconjuguer.
        Dim Aconjuguer() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Texte As String = ""
        Dim i, a, b As Integer
        For i = 0 To 5
            Texte = Texte & Aconjuguer(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = Texte
        i = 1
        For b = 0 To 5
            ' Each search starts one character past the previous match, so the auxiliaries are
            ' found in row order.
            i = InStr(i + 1, Conjugaison.Text, Avoir(b))
            a = Avoir(b).Length
            ' InStr is 1-based while Select is 0-based. The selection includes the auxiliary's
            ' trailing space.
            Conjugaison.Select(i - 1, a)
            Conjugaison.SelectionColor = Color.Blue
        Next b
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Avoir() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim Aconjuguer() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Texte As String = ""
        Dim i, a, b As Integer
        For i = 0 To 5
            Texte = Texte & Aconjuguer(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = Texte
        i = 1
        For b = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, Avoir(b))
            a = Avoir(b).Length
            Conjugaison.Select(i - 1, a)
            Conjugaison.SelectionColor = Color.Blue
        Next b
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim Avoir() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim Aconjuguer() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Texte As String = ""
        Dim i, a, b As Integer
        For i = 0 To 5
            Texte = Texte & Aconjuguer(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = Texte
        i = 1
        For b = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, Avoir(b))
            a = Avoir(b).Length
            Conjugaison.Select(i - 1, a)
            Conjugaison.SelectionColor = Color.Blue
        Next b
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim Avoir() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim Aconjuguer() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Texte As String = ""
        Dim i, a, b As Integer
        For i = 0 To 5
            Texte = Texte & Aconjuguer(i) & vbTab & Avoir(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = Texte
        i = 1
        For b = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, Avoir(b))
            a = Avoir(b).Length
            Conjugaison.Select(i - 1, a)
            Conjugaison.SelectionColor = Color.Blue
        Next b
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' The chosen infinitive is stored in the shared module field so that the Activated handler
        ' can restore it later.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' The radical drops the last four characters, so "boire" gives "b". An infinitive shorter
        ' than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The past participle is the radical plus "u", for example "bu". The compound tenses use
        ' it as is.
        participe.Text = radical.Text & "u"
        ' Only this first character is checked for elision. An empty infinitive makes this line
        ' throw.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub TroisiemeBoire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This repeats the derivation from the selection handler, using the value kept in the
        ' module. It runs every time the form regains focus.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        My.Forms.TroisiemeBoireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion subjunctive form is closed together with this one.
        My.Forms.TroisiemeBoireS.Close()
        Me.Close()
    End Sub

End Class
