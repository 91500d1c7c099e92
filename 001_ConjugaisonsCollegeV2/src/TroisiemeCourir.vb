''' <summary>
''' Shows a chosen verb conjugated in a RichTextBox, one tense per button. Choosing a verb, or
''' activating the form, sets the radical, the participle and the first letter from the infinitive.
''' The simple-tense handlers add padded endings to the radical and colour them red. The
''' compound-tense handlers pair an auxiliary with the participle and colour the auxiliary blue.
''' Both colouring passes depend on the exact layout the builders produce, so radical, participe and
''' premiereL must be filled before any tense button is used.
''' </summary>
Public Class TroisiemeCourir

    '######################################################################################################################
    '####                                                                                                   Déclarations ####
    '######################################################################################################################

    Private premiereL As String 'pour la règle du e devant une consonne
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons, padded with tabs so the forms line up in columns. Index
    ''' 6 is the elided first person, which the simple tenses use in place of index 0.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    '######################################################################################################################
    '###############                                                                                    Boutons tempes ###
    '######################################################################################################################

    Private Sub present_Click(sender As Object, e As EventArgs) Handles present.Click

        ' Every ending is padded to three characters so that one fixed-length selection covers any
        ' of them when colouring.
        Dim marqueTemps() As String = {"s  ", "s  ", "t  ", "ons", "ez ", "ent"}
        Dim i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            ' Only the first person switches to "j'", and only when the infinitive starts with one
            ' of these lowercase letters; the comparisons are case-sensitive.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ConjugueP = ConjugueP & pronom(6) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            Else
                ConjugueP = ConjugueP & pronom(i) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            End If
        Next


        Conjugaison.Text = ConjugueP
        'Met les terminaisons en couleur rouge
        Dim position As Integer = 1
        Do
            ' InStr is 1-based, so an LF found at position p sits at 0-based index p-1. Each
            ' search starts one past the previous hit, so the loop visits every line break once
            ' and stops when InStr returns 0.
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then Exit Do
            ' The ending is the three characters just before the LF, at 0-based indexes p-4 to
            ' p-2. For "cour", the first line is "je " plus three tabs (6 chars), then "cour" at
            ' 6-9 and "s  " at 10-12. The LF is at index 13, so p is 14 and Select(10, 3) picks "s
            ' ".
            Conjugaison.Select(position - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(sender As Object, e As EventArgs) Handles imparfait.Click

        ' These endings are padded to five characters, matching the Select(position - 6, 5) below.
        Dim marqueTemps() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ConjugueP = ConjugueP & pronom(6) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            Else
                ConjugueP = ConjugueP & pronom(i) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = ConjugueP
        'Met les terminaisons en couleur rouge
        ' on cherche la position dans le RichTextBox de chaque lf(caractère invisible qui correspond à un retour à la ligne)
        Dim position As Integer = 1
        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            ' Same arithmetic as the present tense, widened to the five-character endings: p-6 is
            ' the first ending character.
            Conjugaison.Select(position - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(sender As Object, e As EventArgs) Handles futur.Click

        ' Four-character endings, matching Select(position - 5, 4). The "r" of the future belongs
        ' to the ending here, so it is coloured too.
        Dim marqueTemps() As String = {"rai ", "ras ", "ra  ", "rons", "rez ", "ront"}
        Dim i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ConjugueP = ConjugueP & pronom(6) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            Else
                ConjugueP = ConjugueP & pronom(i) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = ConjugueP
        'Met les terminaisons en couleur rouge
        Dim position As Integer = 1
        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            Conjugaison.Select(position - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(sender As Object, e As EventArgs) Handles imperatif.Click
        Dim marqueTemps() As String = {"s  ", "ons", "ez "}
        Dim ConjugueP As String = ""
        Dim cpt As Integer


        For cpt = 0 To 2 Step 1
            ' The imperative lines carry no pronoun, only the radical and the ending. The same
            ' three-character colouring as the present therefore still lands on the ending.
            ConjugueP = ConjugueP & radical.Text & marqueTemps(cpt) & vbNewLine
        Next

        Conjugaison.Text = ConjugueP
        'Met les terminaisons en couleur rouge
        Dim position As Integer = 1
        Do
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then Exit Do
            Conjugaison.Select(position - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub
    Private Sub PasseSimple_Click(sender As Object, e As EventArgs) Handles PasseSimple.Click

        ' Five-character endings, coloured by the same offsets as the imparfait. The lines are
        ' built from radical.Text.
        Dim marqueTemps() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim i As Integer
        Dim ConjugueP As String = ""
        Dim radicalR As String
        radicalR = radical.Text.Substring(0, Len(radical.Text) - 1)


        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ConjugueP = ConjugueP & pronom(6) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            Else
                ConjugueP = ConjugueP & pronom(i) & vbTab & radical.Text & marqueTemps(i) & vbNewLine
            End If
        Next

        Conjugaison.Text = ConjugueP
        'Met les terminaisons en couleur rouge
        ' on cherche la position dans le RichTextBox de chaque lf(caractère invisible qui correspond à un retour à la ligne)
        Dim position As Integer = 1
        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            Conjugaison.Select(position - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(sender As Object, e As EventArgs) Handles PasseCompose.Click

        Dim auxEtre() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the form-level pronom. Its first entry is always "j'" because
        ' every auxiliary form used here starts with a vowel, and it has no seventh entry.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim postionAccent, longueurCadre, i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            ConjugueP = ConjugueP & pronom(i) & vbTab & auxEtre(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = ConjugueP
        'Met les auxiliaires en bleu
        postionAccent = 1
        For i = 0 To 5
            ' Each search starts one past the previous match, so the auxiliaries are found in
            ' order, one per line. The trailing space in each form keeps a short form such as "a "
            ' from matching inside a longer word.
            postionAccent = InStr(postionAccent + 1, Conjugaison.Text, auxEtre(i))
            longueurCadre = auxEtre(i).Length
            ' InStr returns a 1-based position, while Select takes a 0-based index, hence the -1.
            ' The length includes the trailing space.
            Conjugaison.Select(postionAccent - 1, longueurCadre)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(sender As Object, e As EventArgs) Handles PlusParfait.Click
        ' Same layout and blue colouring as the passé composé, with the imparfait forms of the
        ' auxiliary.
        Dim auxEtre() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim postionAccent, longueurCadre, i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            ConjugueP = ConjugueP & pronom(i) & vbTab & auxEtre(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = ConjugueP
        'Met les auxiliaires en bleu
        postionAccent = 1
        For i = 0 To 5
            postionAccent = InStr(postionAccent + 1, Conjugaison.Text, auxEtre(i))
            longueurCadre = auxEtre(i).Length
            Conjugaison.Select(postionAccent - 1, longueurCadre)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(sender As Object, e As EventArgs) Handles PasseAnterieur.Click
        ' Same layout and colouring, with passé simple forms of the auxiliary; the first match is
        ' searched from position 2 of the text.
        Dim auxEtre() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim postionAccent, longueurCadre, i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            ConjugueP = ConjugueP & pronom(i) & vbTab & auxEtre(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = ConjugueP
        'Met les auxiliaires en bleu
        postionAccent = 1
        For i = 0 To 5
            postionAccent = InStr(postionAccent + 1, Conjugaison.Text, auxEtre(i))
            longueurCadre = auxEtre(i).Length
            Conjugaison.Select(postionAccent - 1, longueurCadre)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(sender As Object, e As EventArgs) Handles FuturAnterieur.Click
        ' Same layout and colouring, with future forms of the auxiliary.
        Dim auxEtre() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim postionAccent, longueurCadre, i As Integer
        Dim ConjugueP As String = ""

        For i = 0 To 5
            ConjugueP = ConjugueP & pronom(i) & vbTab & auxEtre(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = ConjugueP
        'Met les auxiliaires en bleu
        postionAccent = 1
        For i = 0 To 5
            postionAccent = InStr(postionAccent + 1, Conjugaison.Text, auxEtre(i))
            longueurCadre = auxEtre(i).Length
            Conjugaison.Select(postionAccent - 1, longueurCadre)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    '######################################################################################################################
    '########################                                                         Autres boutons et fonctions ###
    '######################################################################################################################


    Private Sub Verbes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer keeps the chosen verb so that the Activated handler can restore it.
        Aconjuguer = infinitif.Text
        ' The radical drops the last two characters of the infinitive: "courir" gives "cour", then
        ' "couru" for the participle and "c" for premiereL. The infinitive needs at least two
        ' characters or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeCourir_Activated(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus and rebuilds all derived fields from Aconjuguer,
        ' repeating the steps of the selection handler. Aconjuguer must therefore hold an
        ' infinitive of at least two characters before the form is activated.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(sender As Object, e As EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form through its default instance. This form stays open alongside
        ' it.
        TroisiemeCourisS.Show()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first so that it does not stay open after this form
        ' closes.
        TroisiemeCourisS.Close()
        Me.Close()
    End Sub
End Class
