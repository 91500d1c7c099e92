''' <summary>
''' Builds French conjugation tables for the chosen verb and writes them into the Conjugaison box,
''' one tense per button. The selection and activation handlers split the infinitive into the
''' radical, the participle and the first letter kept in premiereL. Every tense handler only reads
''' those values, so one of those two handlers must run first. Simple tenses join the radical to a
''' fixed-width ending per person and color the endings red. Compound tenses put a form of avoir
''' before the participle and color that auxiliary blue. The subjunctive opens in a separate form,
''' and the closing button shuts both forms.
''' </summary>
Public Class TroisiemeAssaillir

    ''' <summary>
    ''' Holds the infinitive's first character. It is compared only with lowercase a, e, i, o, u and
    ''' é, so a capital or any other accented vowel keeps the full "je".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons, padded with tabs so the verb column lines up. Index 6 is
    ''' the elided first person, which the tense loops use only in place of index 0.
    ''' </summary>
    Dim pronom() As String = New String(6) {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim compteur As Integer
        ' Each ending is padded to three characters so the fixed three-character highlight window
        ' below covers exactly one ending per line.
        Dim terminaison() As String = New String(5) {"e  ", "es ", "e  ", "ons", "ez ", "ent"}
        Dim texte = ""
        For compteur = 0 To 5 Step 1
            ' Elision applies only to the first row. For "assaillir" the radical is "assaill" and
            ' premiereL is "a", so row 0 reads "j'" then "assaille" and not "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte + pronom(6) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            Else
                texte = texte + pronom(compteur) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            End If
        Next compteur
        Conjugaison.Text = texte

        ' Starting at 1 makes the first InStr search begin at position 2. Each later search starts
        ' just past the previous line feed, and the loop stops when InStr returns 0.
        compteur = 1
        Do While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            ' InStr is 1-based, so a line feed found at p sits at index p-1. Selecting from p-4
            ' for 3 characters takes the three characters just before it, which is the padded
            ' ending.
            Conjugaison.Select(compteur - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim compteur As Integer
        ' These endings are padded to five characters, matching the Select(p-6, 5) window below.
        ' With radical "assaill", the first person gives "assaillais".
        Dim terminaison() As String = New String(5) {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim texte = ""
        For compteur = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte + pronom(6) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            Else
                texte = texte + pronom(compteur) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            End If
        Next compteur
        Conjugaison.Text = texte

        compteur = 1
        Do While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            ' Same arithmetic as the present tense, widened: from p-6 for 5 characters ends right
            ' before the line feed at index p-1.
            Conjugaison.Select(compteur - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim compteur As Integer
        ' The endings carry the "ir" themselves, so the radical "assaill" plus "irai" yields
        ' "assaillirai".
        Dim terminaison() As String = New String(5) {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim texte = ""
        For compteur = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte + pronom(6) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            Else
                texte = texte + pronom(compteur) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            End If
        Next compteur
        Conjugaison.Text = texte

        compteur = 1
        Do While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim compteur As Integer
        ' The imperative has only three persons and no pronouns, so each line is just radical plus
        ' ending. The three-character window is the same as in the present tense.
        Dim terminaison() As String = New String(2) {"e  ", "ons", "ez "}
        Dim texte = ""
        For compteur = 0 To 2 Step 1
            texte = texte + radical.Text + terminaison(compteur) + vbNewLine
        Next compteur
        Conjugaison.Text = texte

        compteur = 1
        Do While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim compteur As Integer
        ' Five-character padding matches the p-6 window. With radical "assaill", "is" gives
        ' "assaillis" and "îmes" gives "assaillîmes".
        Dim terminaison() As String = New String(5) {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim radinf As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim texte = ""
        For compteur = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte + pronom(6) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            Else
                texte = texte + pronom(compteur) + vbTab + radical.Text + terminaison(compteur) + vbNewLine
            End If
        Next compteur
        Conjugaison.Text = texte

        compteur = 1
        Do While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary ends with a space, so it is separated from the participle and the blue
        ' selection includes that space.
        Dim terminaison() As String = New String(5) {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the class-level pronom. Its first entry is always "j' " because
        ' every auxiliary used in these compound tenses begins with a vowel.
        Dim pronom() As String = New String(5) {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim texte = ""
        Dim compteur As Integer
        For compteur = 0 To 5 Step 1
            texte = texte + pronom(compteur) + vbTab + terminaison(compteur) + participe.Text + vbNewLine
        Next compteur
        Conjugaison.Text = texte
        Dim repeteterminaison As Integer
        Dim longueurterminaison As Integer
        compteur = 1
        For repeteterminaison = 0 To 5
            ' Each search starts one past the previous match, so the six auxiliaries are found in
            ' row order. That keeps a short form such as "a " from matching an earlier row.
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaison(repeteterminaison))
            longueurterminaison = terminaison(repeteterminaison).Length
            ' InStr returns a 1-based position and Select takes a 0-based start, hence the minus
            ' one.
            Conjugaison.Select(compteur - 1, longueurterminaison)
            Conjugaison.SelectionColor = Color.Blue
        Next repeteterminaison
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same layout and blue highlighting as the passé composé, with the imperfect of avoir as
        ' auxiliary.
        Dim terminaison() As String = New String(5) {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = New String(5) {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim texte = ""
        Dim compteur As Integer
        For compteur = 0 To 5 Step 1
            texte = texte + pronom(compteur) + vbTab + terminaison(compteur) + participe.Text + vbNewLine
        Next compteur
        Conjugaison.Text = texte
        Dim repeteterminaison As Integer
        Dim longueurterminaison As Integer
        compteur = 1
        For repeteterminaison = 0 To 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaison(repeteterminaison))
            longueurterminaison = terminaison(repeteterminaison).Length
            Conjugaison.Select(compteur - 1, longueurterminaison)
            Conjugaison.SelectionColor = Color.Blue
        Next repeteterminaison
    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé antérieur uses the passé simple forms of avoir before the participle, highlighted
        ' in the same forward-search way.
        Dim terminaison() As String = New String(5) {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = New String(5) {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim texte = ""
        Dim compteur As Integer
        For compteur = 0 To 5 Step 1
            texte = texte + pronom(compteur) + vbTab + terminaison(compteur) + participe.Text + vbNewLine
        Next compteur
        Conjugaison.Text = texte
        Dim repeteterminaison As Integer
        Dim longueurterminaison As Integer
        compteur = 1
        For repeteterminaison = 0 To 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaison(repeteterminaison))
            longueurterminaison = terminaison(repeteterminaison).Length
            Conjugaison.Select(compteur - 1, longueurterminaison)
            Conjugaison.SelectionColor = Color.Blue
        Next repeteterminaison
    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Futur antérieur uses the future forms of avoir before the participle, highlighted in the
        ' same forward-search way.
        Dim terminaison() As String = New String(5) {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = New String(5) {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim texte = ""
        Dim compteur As Integer
        For compteur = 0 To 5 Step 1
            texte = texte + pronom(compteur) + vbTab + terminaison(compteur) + participe.Text + vbNewLine
        Next compteur
        Conjugaison.Text = texte
        Dim repeteterminaison As Integer
        Dim longueurterminaison As Integer
        compteur = 1
        For repeteterminaison = 0 To 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaison(repeteterminaison))
            longueurterminaison = terminaison(repeteterminaison).Length
            Conjugaison.Select(compteur - 1, longueurterminaison)
            Conjugaison.SelectionColor = Color.Blue
        Next repeteterminaison
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer is written here so that the Activated handler, which reads it back, shows the
        ' same verb.
        Aconjuguer = infinitif.Text
        ' Removing the last two characters gives the radical, for example "assaillir" becomes
        ' "assaill". An item shorter than two characters would make Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        ' The participle is the radical plus "i", for example "assailli". It is used by all four
        ' compound tenses.
        participe.Text = radical.Text + "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeAssaillir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilds infinitif, radical, participe and premiereL from Aconjuguer each time the form
        ' gains focus, so the tense buttons read current values.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive tenses are shown by the separate TroisiemeAssaillirS form and not in
        ' this form's Conjugaison box.
        TroisiemeAssaillirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed first so it does not stay open after this form closes.
        TroisiemeAssaillirS.Close()
        Me.Close()
    End Sub
End Class
