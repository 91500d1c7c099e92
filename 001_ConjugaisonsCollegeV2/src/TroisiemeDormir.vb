''' <summary>
''' Windows form that conjugates a verb into simple and compound tenses and shows the result in the
''' Conjugaison rich text box, with the verb ending in red or the auxiliary in blue. When the form
''' is activated or a verb is picked in Verbes, the infinitive is split into a radical (all but its
''' last three characters) and a participle (radical plus "mi"), and its first letter is kept in
''' premiereL. Each tense button reads radical.Text or participe.Text at click time, so edits to
''' those boxes are used until the next activation resets them. The verb is shared with the rest of
''' the program through the module variable Aconjuguer.
''' </summary>
Public Class TroisiemeDormir

    '########################################
    '### Définition des variables locales ###
    '########################################

    Dim premiereL As String                                                             ' Première lettre du verbe pour accord avec "j'"
    Dim derniereL As String                                                             ' Dernière lettre du verbe pour accord pluriel

    ''' <summary>
    ''' Subject pronouns padded with tabs so the verb column lines up once one more tab is appended;
    ''' entry 6 is the elided "j' ", used only in place of entry 0 when the verb starts with a
    ''' vowel.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & Chr(9) & Chr(9),
                                           "tu " & Chr(9) & Chr(9),
                                           "il, elle, on ",
                                           "nous " & Chr(9),
                                           "vous " & Chr(9),
                                           "ils, elles " & Chr(9),
                                           "j' " & Chr(9) & Chr(9)}                         ' Pronoms sujets

    '#######################################
    '### Evènements concernant le lexème ###
    '#######################################

    ' Présent
    Private Sub present_Click(sender As System.Object, e As System.EventArgs) Handles present.Click
        ' Endings are space-padded to exactly four characters, because the colouring loop below
        ' selects a fixed four characters before each line break.
        Dim terminaison() As String = New String() {"s   ",
                                           "s   ",
                                           "t   ",
                                           "mons",
                                           "mez ",
                                           "ment"}
        Dim conjug As String = ""
        Dim i As Integer
        Dim Lettre As Integer
        For i = 0 To 5 Step 1
            ' Elision test is case-sensitive and covers only a, e, i, o, u and é; an infinitive
            ' starting with an uppercase vowel or any other letter keeps "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug &= pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug &= pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        ' Assigning Text replaces the whole content, so the red from an earlier click is cleared
        ' before the new endings are coloured.
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage terminaison automatique
        Do
            ' Each search starts one past the previous LF, and Lettre starts at 1, so line breaks
            ' are visited in order; InStr returns 0 after the last one, which ends the loop.
            Lettre = InStr(Lettre + 1, Conjugaison.Text, Chr(10))
            If Lettre = 0 Then
                Exit Do
            End If
            ' InStr is 1-based and Select is 0-based: an LF found at position 20 has index 19, so
            ' Select(15, 4) covers indices 15 to 18, the padded ending just before it. This
            ' assumes the box's text keeps only the LF of each line break.
            Conjugaison.Select(Lettre - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ' Imparfait
    Private Sub imparfait_Click(sender As System.Object, e As System.EventArgs) Handles imparfait.Click
        ' Imperfect endings padded to six characters, matching the Select(Lettre - 7, 6) below.
        Dim terminaison() As String = New String() {"mais  ",
                                           "mais  ",
                                           "mait  ",
                                           "mions ",
                                           "miez  ",
                                           "maient"}
        Dim conjug As String = ""
        Dim i As Integer
        Dim Lettre As Integer
        For i = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug &= pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug &= pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage terminaison automatique
        Do
            Lettre = InStr(Lettre + 1, Conjugaison.Text, Chr(10))
            If Lettre = 0 Then
                Exit Do
            End If
            ' Same arithmetic as the present tense with a width of six: an LF at position 30
            ' selects indices 23 to 28.
            Conjugaison.Select(Lettre - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ' Futur
    Private Sub futur_Click(sender As System.Object, e As System.EventArgs) Handles futur.Click
        ' Future endings are also six characters wide so the shared colouring offsets of 7 and 6
        ' apply unchanged.
        Dim terminaison() As String = New String() {"mirai ",
                                                    "miras ",
                                                    "mira  ",
                                                    "mirons",
                                                    "mirez ",
                                                    "miront"}
        Dim conjug As String = ""
        Dim i As Integer
        Dim Lettre As Integer
        For i = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug &= pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug &= pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage terminaison automatique
        Do
            Lettre = InStr(Lettre + 1, Conjugaison.Text, Chr(10))
            If Lettre = 0 Then
                Exit Do
            End If
            Conjugaison.Select(Lettre - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ' Impératif
    Private Sub imperatif_Click(sender As System.Object, e As System.EventArgs) Handles imperatif.Click
        ' Only three imperative forms are built, matching the three-pass loop, each padded to four
        ' characters for the Select(Lettre - 5, 4) below.
        Dim terminaison() As String = New String() {"s   ",
                                           "mons",
                                           "mez "}
        Dim conjug As String = ""
        Dim i As Integer
        Dim Lettre As Integer
        ' Imperative lines carry no pronoun, so the elision test is not needed here.
        For i = 0 To 2 Step 1
            conjug &= radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage terminaison automatique
        Do
            Lettre = InStr(Lettre + 1, Conjugaison.Text, Chr(10))
            If Lettre = 0 Then
                Exit Do
            End If
            Conjugaison.Select(Lettre - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ' PasseSimple
    Private Sub PasseSimple_Click(sender As System.Object, e As System.EventArgs) Handles PasseSimple.Click
        ' Simple past endings padded to six characters; they are appended to the full radical.Text
        ' like the other simple tenses.
        Dim terminaison() As String = New String() {"mis   ",
                                           "mis   ",
                                           "mit   ",
                                           "mîmes ",
                                           "mîtes ",
                                           "mirent"}
        Dim conjug As String = ""
        Dim i As Integer
        Dim rad As String
        Dim Lettre As Integer
        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        For i = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug &= pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                conjug &= pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage terminaison automatique
        Do
            Lettre = InStr(Lettre + 1, Conjugaison.Text, Chr(10))
            If Lettre = 0 Then
                Exit Do
            End If
            Conjugaison.Select(Lettre - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '########################################
    '### Evènements concernant l'auxiliaire ###
    '########################################

    ' Passé composé
    Private Sub PasseCompose_Click(sender As System.Object, e As System.EventArgs) Handles PasseCompose.Click
        ' Local list shadows the form-level pronom: every auxiliary form here starts with a vowel,
        ' so the first entry is always the elided "j' " and there is no seventh entry.
        Dim pronom() As String = New String() {"j' " & Chr(9) & Chr(9),
                                                "tu " & Chr(9) & Chr(9),
                                                "il, elle, on ",
                                                "nous " & Chr(9),
                                                "vous " & Chr(9),
                                                "ils, elles " & Chr(9)}
        ' Each auxiliary form keeps a trailing space, which separates it from the participle and
        ' is included in the blue selection.
        Dim terminaison() As String = New String() {"ai ",
                                                    "as ",
                                                    "a ",
                                                    "avons ",
                                                    "avez ",
                                                    "ont "}
        Dim conjug As String = ""
        Dim i As Integer
        Dim Lettre As Integer

        Dim taille As Integer
        Dim j As Integer

        For i = 0 To 5 Step 1
            ' Lines are pronoun, tab, auxiliary and participle; the participle is the same on
            ' every line.
            conjug &= pronom(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        Lettre = 1

        ' Coloriage auxiliaire automatique
        For j = 0 To 5 Step 1
            ' Searching for each auxiliary form from one past the previous match finds them in
            ' line order, so a short form such as "a " is looked for only after the "as " line.
            Lettre = InStr(Lettre + 1, Conjugaison.Text, terminaison(j))
            taille = terminaison(j).Length
            ' Lettre is 1-based, so Lettre - 1 is the match's index; with "avons " found at
            ' position 40, indices 39 to 44 turn blue.
            Conjugaison.Select(Lettre - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ' Plus que parfait
    Private Sub PlusParfait_Click(sender As System.Object, e As System.EventArgs) Handles PlusParfait.Click
        ' Imperfect of the auxiliary, used for the pluperfect; colouring works as in the passé
        ' composé handler.
        Dim terminaison() As String = New String() {"avais ",
                                           "avais ",
                                           "avait ",
                                           "avions ",
                                           "aviez ",
                                           "avaient "}
        ' Same local pronoun list as the passé composé handler, with the elided first entry.
        Dim pronom() As String = New String() {"j' " & Chr(9) & Chr(9),
                                            "tu " & Chr(9) & Chr(9),
                                            "il, elle, on ",
                                            "nous " & Chr(9),
                                            "vous " & Chr(9),
                                            "ils, elles " & Chr(9)}
        Dim conjug As String = ""
        Dim i As Integer

        Dim Lettre As Integer
        Dim taille As Integer
        Dim j As Integer

        For i = 0 To 5 Step 1
            conjug &= pronom(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        Lettre = 1

        ' Coloriage auxiliaire automatique
        For j = 0 To 5 Step 1
            ' In-order search as above; each form's own length sets the width of the blue
            ' selection.
            Lettre = InStr(Lettre + 1, Conjugaison.Text, terminaison(j))
            taille = terminaison(j).Length
            Conjugaison.Select(Lettre - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ' Passé antérieur
    Private Sub PasseAnterieur_Click(sender As System.Object, e As System.EventArgs) Handles PasseAnterieur.Click
        ' Simple past of the auxiliary for the passé antérieur; lines are built and coloured like
        ' the other compound tenses.
        Dim terminaison() As String = New String() {"eus ",
                                           "eus ",
                                           "eut ",
                                           "eûmes ",
                                           "eûtes ",
                                           "eurent "}
        Dim pronom() As String = New String() {"j' " & Chr(9) & Chr(9),
                                               "tu " & Chr(9) & Chr(9),
                                               "il, elle, on ",
                                               "nous " & Chr(9),
                                               "vous " & Chr(9),
                                               "ils, elles " & Chr(9)}
        Dim conjug As String = ""
        Dim i As Integer

        Dim Lettre As Integer
        Dim taille As Integer
        Dim j As Integer

        For i = 0 To 5 Step 1
            conjug &= pronom(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage auxiliaire automatique
        For j = 0 To 5 Step 1
            Lettre = InStr(Lettre + 1, Conjugaison.Text, terminaison(j))
            taille = terminaison(j).Length
            Conjugaison.Select(Lettre - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ' Futur antérieur
    Private Sub FuturAnterieur_Click(sender As System.Object, e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future of the auxiliary for the futur antérieur; forms are searched in this order.
        Dim terminaison() As String = New String() {"aurai ",
                                           "auras ",
                                           "aura ",
                                           "aurons ",
                                           "aurez ",
                                           "auront "}
        Dim pronom() As String = New String() {"j' " & Chr(9) & Chr(9),
                                                "tu " & Chr(9) & Chr(9),
                                                "il, elle, on ",
                                                "nous " & Chr(9),
                                                "vous " & Chr(9),
                                                "ils, elles " & Chr(9)}
        Dim conjug As String = ""
        Dim i As Integer

        Dim Lettre As Integer
        Dim taille As Integer
        Dim j As Integer

        For i = 0 To 5 Step 1
            conjug &= pronom(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        Lettre = 1
        ' Coloriage auxiliaire automatique
        For j = 0 To 5 Step 1
            Lettre = InStr(Lettre + 1, Conjugaison.Text, terminaison(j))
            taille = terminaison(j).Length
            Conjugaison.Select(Lettre - 1, taille)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '################################################
    '### Evènements divers (changement de verbe...) #
    '################################################


    Private Sub Verbes_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' On récupère le verbe sélectionné dans la combobox et on l'affecte à la variable globale aconjuguer
        ' Il sera réaffecté à la combobox lors du retour au formulaire de choix des verbes
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Storing the choice in Aconjuguer lets the Activated handler restore it when this form
        ' regains focus.
        Aconjuguer = infinitif.Text                                                     ' Affectation au module
        ' Drops the last three characters: "dormir" (6 characters) gives Substring(0, 3), that is
        ' "dor". The infinitive needs at least three characters.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)            ' Radical retenu par défaut
        ' Default participle is radical plus "mi": "dor" gives "dormi".
        participe.Text = radical.Text & "mi"                                            ' Participe par défaut
        ' Only the first character is kept; the tense handlers compare it to decide between "je"
        ' and "j'".
        premiereL = infinitif.Text.Substring(0, 1)                                      ' Récupération de la 1ère lettre
    End Sub

    ''' <summary>
    ''' Runs each time the form gets focus, including on return from another form, so any edit to
    ''' radical or participe is overwritten with the defaults derived from Aconjuguer.
    ''' </summary>
    Private Sub TroisiemeDormir_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        ' Same three-character cut as in the combo box handler, applied to the value taken from
        ' Aconjuguer.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)        ' Radical retenu par défaut
        participe.Text = radical.Text & "mi"                                            ' Participe par défaut
        premiereL = infinitif.Text.Substring(0, 1)                                      ' Récupération de la 1ère lettre
    End Sub

    Private Sub BtnSubjonctif_Click(sender As System.Object, e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens TroisiemeDormirS without closing this form, so both stay available.
        TroisiemeDormirS.Show()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' TroisiemeDormirS is closed before this form so that no subjunctive window is left open
        ' after leaving.
        TroisiemeDormirS.Close()
        Me.Close()
    End Sub
End Class
