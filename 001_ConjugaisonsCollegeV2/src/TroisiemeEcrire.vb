''' <summary>
''' Displays the conjugation of the selected verb as six text rows (three for the imperative), one
''' button per tense, writing them into Conjugaison and colouring the ending red or the auxiliary
''' blue. A verb is loaded either by Verbes_SelectedIndexChanged or, when the form is activated,
''' from ModuleTroisiemeGroupe.Aconjuguer. Both fill infinitif, radical, participe and premiereL,
''' which every tense handler reads, so a verb must be loaded before a tense button gives a
''' meaningful result. Simple tenses join a pronoun, the radical and a fixed-width ending, while
''' compound tenses join an elided pronoun list, an auxiliary and the participle. The subjunctive is
''' on the TroisiemeEcrireS form, which this form opens and closes.
''' </summary>
Public Class TroisiemeEcrire
    ''' <summary>
    ''' Set from the first character of the infinitive; the simple tenses compare it with lowercase
    ''' a, e, i, o, u and é to choose the elided first-person pronoun.
    ''' </summary>
    Dim premiereL As String    'contient la première lettre du verbe sélectionné : èvite les "je t' "  ; 
    ''' <summary>
    ''' Indices 0 to 5 follow the six persons and index 6 is the elided form used only for the first
    ''' row; the tabs pad each pronoun so the verbs line up after the extra tab added when rows are
    ''' built.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
#Region "                           INDICATIF                    "

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles present.Click
        Dim i As Integer
        Dim d As String = ""
        ' Every ending is padded with spaces to exactly four characters, which the colouring loop
        ' below relies on.
        Dim terminaison() As String = {"s   ", "s   ", "t   ", "vons", "vez ", "vent"}
        For i = 0 To 5
            ' Only the first person is elided: for the infinitive écrire, premiereL is é, so row 0
            ' becomes j' followed by écri and the ending.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                d = (d & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            Else
                d = (d & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            End If
        Next i
        Conjugaison.Text = (d)
        ' colorisation de la terminaison
        i = 1
        While i <> 0
            i = InStr((i + 1), Conjugaison.Text, vbLf)
            ' InStr returns 0 once no line feed remains after the search start, which ends the
            ' loop after the last row.
            If i = 0 Then Exit While
            Conjugaison.Select((i - 5), 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles imparfait.Click
        Dim i As Integer
        Dim d As String = ""
        ' These endings are six characters wide, so the colouring selects six characters before
        ' each line feed instead of four.
        Dim terminaison() As String = {"vais  ", "vais  ", "vait  ", "vions ", "viez  ", "vaient"}
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                d = (d & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            Else
                d = (d & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            End If
        Next i
        Conjugaison.Text = (d)
        ' colorisation de la terminaison
        i = 1
        While i <> 0
            i = InStr((i + 1), Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 7), 6)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles futur.Click
        Dim i As Integer
        Dim d As String = ""
        ' Future endings attach to the whole radical, so écri gives écrirai, écriras and so on.
        Dim terminaison() As String = {"rai ", "ras ", "ra  ", "rons", "rez ", "ront"}
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                d = (d & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            Else
                d = (d & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            End If
        Next i
        Conjugaison.Text = (d)

        ' colorisation de la terminaison
        i = 1
        While i <> 0
            i = InStr((i + 1), Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 5), 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

#End Region

#Region "                           IMPERATIF                    "

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles imperatif.Click
        Dim i As Integer
        Dim d As String = ""
        ' The imperative has only three persons and writes no pronoun, so each row starts directly
        ' with the radical.
        Dim terminaison() As String = {"s   ", "vons", "vez "}
        For i = 0 To 2
            d = (d & radical.Text & terminaison(i) & vbNewLine)
        Next i
        Conjugaison.Text = (d)

        ' colorisation de la terminaison
        i = 1
        While i <> 0
            i = InStr((i + 1), Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 5), 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
#End Region

#Region "                           indicatif PASSE                    "

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PasseSimple.Click
        Dim i As Integer
        Dim radi As String
        Dim d As String = ""
        ' Six-character endings appended to the full radical, coloured with the same six-wide
        ' selection as the imperfect.
        Dim terminaison() As String = {"vis   ", "vis   ", "vit   ", "vîmes ", "vîtes ", "virent"}
        radi = radical.Text.Substring(0, (Len(radical.Text) - 1))
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                d = (d & pronom(6) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            Else
                d = (d & pronom(i) & vbTab & radical.Text & terminaison(i) & vbNewLine)
            End If
        Next i
        Conjugaison.Text = (d)

        'colorisation de la terminaison
        i = 1
        While i <> 0
            i = InStr((i + 1), Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 7), 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PasseCompose.Click
        ' Each auxiliary ends with a space that separates it from the participle; that space is
        ' included in the blue selection.
        Dim taux() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first pronoun is always elided because every auxiliary here begins with a vowel, so
        ' premiereL plays no part in compound tenses.
        Dim pronominal() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i As Integer
        Dim j As Integer
        Dim c As Integer
        Dim d As String = ""

        For i = 0 To 5
            d = (d & pronominal(i) & vbTab & taux(i) & participe.Text & vbNewLine)
        Next i
        Conjugaison.Text = (d)

        ' colorisation de l'auxiliaire
        i = 1
        ' Each search starts one character after the previous match, so the auxiliaries are found
        ' in row order; InStr is 1-based, hence the minus one for the 0-based Select.
        For j = 0 To 5
            i = InStr((i + 1), Conjugaison.Text, taux(j))
            c = taux(j).Length
            Conjugaison.Select((i - 1), c)
            Conjugaison.SelectionColor = Color.Blue
        Next j
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PlusParfait.Click
        Dim taux() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronominal() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i As Integer
        Dim j As Integer
        Dim c As Integer
        Dim d As String = ""

        For i = 0 To 5
            d = (d & pronominal(i) & vbTab & taux(i) & participe.Text & vbNewLine)
        Next i
        Conjugaison.Text = (d)

        ' colorisation de l'auxiliaire
        i = 1
        ' The first two persons share avais, so resuming after the previous hit is what makes the
        ' second search land on the tu row instead of the je row again.
        For j = 0 To 5
            i = InStr((i + 1), Conjugaison.Text, taux(j))
            c = taux(j).Length
            Conjugaison.Select((i - 1), c)
            Conjugaison.SelectionColor = Color.Blue
        Next j

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PasseAnterieur.Click
        Dim taux() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronominal() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, c As Integer
        Dim d As String = ""

        For i = 0 To 5
            d = (d & pronominal(i) & vbTab & taux(i) & participe.Text & vbNewLine)
        Next i
        Conjugaison.Text = (d)

        ' colorisation de l'auxiliaire
        i = 1
        ' Same ordered search as the other compound tenses; eus appears twice and is found on
        ' successive rows.
        For j = 0 To 5
            i = InStr((i + 1), Conjugaison.Text, taux(j))
            c = taux(j).Length
            Conjugaison.Select((i - 1), c)
            Conjugaison.SelectionColor = Color.Blue
        Next j

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles FuturAnterieur.Click
        ' Future auxiliary forms followed by the participle, giving for example aurai écrit.
        Dim taux() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronominal() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, j, c As Integer
        Dim d As String = ""

        For i = 0 To 5
            d = (d & pronominal(i) & vbTab & taux(i) & participe.Text & vbNewLine)
        Next i
        Conjugaison.Text = (d)

        ' colorisation de l'auxiliaire
        i = 1
        For j = 0 To 5
            i = InStr((i + 1), Conjugaison.Text, taux(j))
            c = taux(j).Length
            Conjugaison.Select((i - 1), c)
            Conjugaison.SelectionColor = Color.Blue
        Next j
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles Verbes.SelectedIndexChanged
        ' Assumes an item is selected; the value is also stored in the module so the Activated
        ' handler restores the same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Dropping the last two letters gives the radical, so écrire becomes écri and the
        ' participle becomes écrit; an infinitive shorter than two characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 2))
        participe.Text = radical.Text & "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

#End Region

    Private Sub TroisiemeEcrire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeats the selection handler's derivation each time the form is activated, so any
        ' change to how radical or participe are built must be made in both places.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 2))
        participe.Text = radical.Text & "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive tenses are displayed on a separate form rather than on this one.
        TroisiemeEcrireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form as well, so it does not stay open after this one.
        TroisiemeEcrireS.Close()
        Me.Close()

    End Sub

End Class
