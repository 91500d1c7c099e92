''' <summary>
''' Conjugates one verb of the servir pattern into the rich text box Conjugaison, one tense per
''' button, and colours the changing part of each line. Selecting an item in Verbes, or activating
''' the form, turns the infinitive into radical (the infinitive minus its last three letters),
''' participe (radical plus "vi") and premiereL (its first letter). The tense handlers read these
''' fields and controls, so a tense button shows whichever verb was loaded last. Simple tenses
''' append a fixed ending to radical and colour it red. Compound tenses put an avoir form before
''' participe and colour that form blue. Aconjuguer carries the infinitive between this form and the
''' others.
''' </summary>
Public Class TroisiemeServir
    ''' <summary>
    ''' First letter of the infinitive, used to choose the elided first-person pronoun; until a
    ''' selection or activation sets it, no vowel test matches, so "je" is used.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons and index 6 is the elided form that replaces index 0; the
    ''' tabs pad each pronoun so the verb forms line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Each ending is padded with spaces to four characters so that the highlight loop below
        ' can select a fixed width just before every line break.
        Dim terminaison() As String = {"s   ", "s   ", "t   ", "vons", "vez ", "vent"}
        Dim code_servir = ""

        For Boucle = 0 To 5
            ' Only the first person elides, and only for a, e, i, o, u or é; every other initial
            ' keeps "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Boucle = 0 Then
                code_servir = code_servir + pronom(6) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            Else
                code_servir = code_servir + pronom(Boucle) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            End If
        Next
        Conjugaison.Text = code_servir
        ' Searches the control's own Text rather than code_servir, because the RichTextBox stores
        ' each line break as a single LF and the selection offsets must match that text. For "ser"
        ' the first line ends "sers   ", its LF is found at 1-based 14, and Select(9, 4) colours
        ' the padded "s   ".
        Dim Position As Integer = 1
        Do While Position <> 0
            ' Starting one past the previous match moves the search on to the next line; a result
            ' of 0 means no line is left.
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim terminaison() As String = {"vais  ", "vais  ", "vait  ", "vions ", "viez  ", "vaient"}
        
        Dim code_servir = ""

        For Boucle = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Boucle = 0 Then
                code_servir = code_servir + pronom(6) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            Else
                code_servir = code_servir + pronom(Boucle) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            End If
        Next
        Conjugaison.Text = code_servir
        Dim Position As Integer = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            ' Imperfect endings are padded to six characters, so the selection starts seven back
            ' from the LF and is six long.
            Conjugaison.Select(Position - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim terminaison() As String = {"virai ", "viras ", "vira  ", "virons", "virez ", "viront"}
        
        Dim code_servir = ""

        For Boucle = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Boucle = 0 Then
                code_servir = code_servir + pronom(6) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            Else
                code_servir = code_servir + pronom(Boucle) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            End If
        Next
        Conjugaison.Text = code_servir
        Dim Position As Integer = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' The imperative has three persons and no pronouns; its endings are four characters long,
        ' so the same offsets as the present apply.
        Dim terminaison() As String = {"s   ", "vons", "vez "}

        Dim code_servir = ""

        For Boucle = 0 To 2
            code_servir = code_servir + radical.Text + terminaison(Boucle) + vbNewLine
        Next
        Conjugaison.Text = code_servir
        Dim Position As Integer = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Passé simple endings are padded to six characters to match the highlight width below;
        ' "ser" plus "vis   " gives "servis".
        Dim terminaison() As String = {"vis   ", "vis   ", "vit   ", "vîmes ", "vîtes ", "virent"}
        
        Dim radicalS As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim code_servir = ""

        For Boucle = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Boucle = 0 Then
                code_servir = code_servir + pronom(6) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            Else
                code_servir = code_servir + pronom(Boucle) + vbTab + radical.Text + terminaison(Boucle) + vbNewLine
            End If
        Next
        Conjugaison.Text = code_servir
        Dim Position As Integer = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' The avoir forms keep a trailing space but are not padded, so they are found by text
        ' search instead of by a fixed offset.
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first person is always "j'" here because every auxiliary form at index 0 begins with
        ' a vowel.
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        Dim code_servir = ""
        For Boucle = 0 To 5
            code_servir = code_servir + pronoms(Boucle) + vbTab + terminaison(Boucle) + participe.Text + vbNewLine
        Next

        Conjugaison.Text = code_servir
        Dim place As Integer
        Dim Position As Integer = 1
        Dim i As Integer
        For i = 0 To 5
            ' Each search starts after the previous match, so the auxiliaries are found in line
            ' order. Position minus 1 turns InStr's 1-based result into Select's 0-based start. On
            ' the first line "ai " sits after six characters, so InStr returns 7 and Select(6, 3)
            ' colours it blue.
            Position = InStr(Position + 1, Conjugaison.Text, terminaison(i))
            place = terminaison(i).Length
            Conjugaison.Select(Position - 1, place)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same layout and blue highlighting as the passé composé, with the imperfect of avoir.
        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        Dim code_servir = ""
        For Boucle = 0 To 5
            code_servir = code_servir + pronoms(Boucle) + vbTab + terminaison(Boucle) + participe.Text + vbNewLine
        Next

        Conjugaison.Text = code_servir
        Dim place As Integer
        Dim Position As Integer = 1
        Dim i As Integer
        For i = 0 To 5
            Position = InStr(Position + 1, Conjugaison.Text, terminaison(i))
            place = terminaison(i).Length
            Conjugaison.Select(Position - 1, place)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé antérieur uses the passé simple of avoir before the participle.
        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        Dim code_servir = ""
        For Boucle = 0 To 5
            code_servir = code_servir + pronoms(Boucle) + vbTab + terminaison(Boucle) + participe.Text + vbNewLine
        Next

        Conjugaison.Text = code_servir
        Dim place As Integer
        Dim Position As Integer = 1
        Dim i As Integer
        For i = 0 To 5
            Position = InStr(Position + 1, Conjugaison.Text, terminaison(i))
            place = terminaison(i).Length
            Conjugaison.Select(Position - 1, place)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Futur antérieur uses the future of avoir before the participle.
        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        Dim code_servir = ""
        For Boucle = 0 To 5
            code_servir = code_servir + pronoms(Boucle) + vbTab + terminaison(Boucle) + participe.Text + vbNewLine
        Next

        Conjugaison.Text = code_servir
        Dim place As Integer
        Dim Position As Integer = 1
        Dim i As Integer
        For i = 0 To 5
            Position = InStr(Position + 1, Conjugaison.Text, terminaison(i))
            place = terminaison(i).Length
            Conjugaison.Select(Position - 1, place)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen item becomes the infinitive and is copied to Aconjuguer, so the next
        ' activation of the form rebuilds the same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping three letters turns "servir" into "ser"; an item shorter than three characters
        ' makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' "ser" plus "vi" gives the participle "servi" used by all compound tenses.
        participe.Text = radical.Text + "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeServir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated runs each time the form regains focus, so the fields are derived again from
        ' Aconjuguer, including any change made to it elsewhere while this form was inactive.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the companion subjunctive form without closing this one.
        TroisiemeServirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the companion form first so that it does not stay open after this form closes.
        TroisiemeServirS.Close()
        Me.Close()
    End Sub
End Class
