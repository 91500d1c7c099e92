''' <summary>
''' Builds conjugation tables for verbs ending in "mouvoir" and writes them to the Conjugaison box,
''' with one handler per tense button. Choosing a verb in Verbes, or activating the form, derives
''' three values: the stem (the infinitive minus its last six characters), the past participle, and
''' the first letter kept in premiereL. The tense buttons read these values, so one of those two
''' handlers must have run first. Simple tenses build each row from pronoun, stem and a fixed-width
''' ending, then colour the ending red by counting back from each line feed. Compound tenses build
''' each row from pronoun, auxiliary and participle, then colour the auxiliary blue by searching for
''' it row by row.
''' </summary>
Public Class TroisiemeMouvoir

#Region "Déclarations"
    ''' <summary>
    ''' Holds the first character of the infinitive, set by the verb and Activated handlers; the
    ''' simple tenses read it to choose "j' " over "je".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indices 0 to 5 are the six persons, padded with tabs so the stem starts in one column; "il,
    ''' elle, on " needs no tab because it is already wide. Index 6 is the elided first person used
    ''' before a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

#End Region
#Region "Bouton Présent"

    'conjugaison au présent
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Each ending is padded to exactly six characters so the colouring loop below can select a
        ' fixed width; with stem "m" the first row ends in "meus".
        Dim terminaison() As String = {"eus   ", "eus   ", "eut   ", "ouvons", "ouvez ", "euvent"}
        Dim i As Integer
        Dim conjug As String
        conjug = ""
        'Calcul
        For i = 0 To 5
            ' Only row 0 can elide: for "émouvoir" premiereL is "é", so the row becomes "j' " +
            ' "ém" + "eus". Every other row uses pronom(i).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And i = 0 Then
                'voyelle -> cas spécial pour le pronom
                conjug = conjug + pronom(6) + vbTab + radical.Text + terminaison(i) + vbNewLine
            Else
                conjug = conjug + pronom(i) + vbTab + radical.Text + terminaison(i) + vbNewLine
            End If
        Next
        ' Assigning Text replaces the previous table together with its colours.
        Conjugaison.Text = conjug
        '****************************************
        'passage à la ligne
        Dim rc2 As Integer 'pour tester une ligne complète
        rc2 = 1

        While rc2 <> 0
            ' InStr is 1-based and returns 0 once no line feed remains after the start position,
            ' which ends the loop; starting at rc2 + 1 moves past the line feed just found.
            rc2 = InStr(rc2 + 1, Conjugaison.Text, Chr(10))
            If rc2 = 0 Then Exit While
            ' Select takes a 0-based start, so rc2 - 7 with length 6 covers the six characters
            ' just before the line feed, which is the padded ending. These offsets must match the
            ' ending width if an ending changes.
            Conjugaison.Select(rc2 - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
        '***********************************************************
    End Sub

#End Region
#Region "Bouton Imparfait"

    'conjugaison à l'imparfait
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Endings are padded to eight characters, the width of "ouvaient".
        Dim terminaison() As String = {"ouvais  ", "ouvais  ", "ouvait  ", "ouvions ", "ouviez  ", "ouvaient"}
        Dim i As Integer
        Dim conjug As String
        conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And i = 0 Then
                'voyelle -> cas spécial pour le pronom
                conjug = conjug + pronom(6) + vbTab + radical.Text + terminaison(i) + vbNewLine
            Else
                conjug = conjug + pronom(i) + vbTab + radical.Text + terminaison(i) + vbNewLine
            End If

        Next
        Conjugaison.Text = conjug
        '****************************************
        'passage à la ligne
        Dim rc2 As Integer 'pour tester une ligne complète
        rc2 = 1

        While rc2 <> 0
            rc2 = InStr(rc2 + 1, Conjugaison.Text, Chr(10))
            If rc2 = 0 Then Exit While
            ' Same pattern as the present tense with eight-character endings, hence rc2 - 9 and
            ' length 8.
            Conjugaison.Select(rc2 - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
        '***********************************************************
    End Sub
#End Region
#Region "Bouton Futur"

    'conjugaison au futur
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Endings are padded to seven characters, the width of "ouvrons" and "ouvront".
        Dim terminaison() As String = {"ouvrai ", "ouvras ", "ouvra  ", "ouvrons", "ouvrez ", "ouvront"}
        Dim i As Integer
        Dim conjug As String
        conjug = ""
        'Calcul
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And i = 0 Then
                'voyelle -> cas spécial pour le pronom
                conjug = conjug + pronom(6) + vbTab + radical.Text + terminaison(i) + vbNewLine
            Else
                conjug = conjug + pronom(i) + vbTab + radical.Text + terminaison(i) + vbNewLine
            End If
        Next
        Conjugaison.Text = conjug
        '****************************************
        'passage à la ligne
        Dim rc2 As Integer 'pour tester une ligne complète
        rc2 = 1

        While rc2 <> 0
            rc2 = InStr(rc2 + 1, Conjugaison.Text, Chr(10))
            If rc2 = 0 Then Exit While
            ' Seven-character endings, so the selection starts at rc2 - 8.
            Conjugaison.Select(rc2 - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
        '***********************************************************
    End Sub

#End Region
#Region "Bouton Impératif"

    'conjugaison à l'impératif
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' The imperative has only three rows (tu, nous, vous) and no pronoun. Its endings keep the
        ' six-character width, so the colouring reuses the present-tense offsets.
        Dim terminaison() As String = {"eus   ", "ouvons", "ouvez "}
        Dim i As Integer
        Dim conjug As String
        conjug = ""
        'Calcul
        For i = 0 To 2
            ' There is no pronoun here, so the vowel rule for "j' " does not apply.
            conjug = conjug + radical.Text + terminaison(i) + vbNewLine
        Next
        Conjugaison.Text = conjug
        '****************************************
        'passage à la ligne
        Dim rc2 As Integer 'pour tester une ligne complète
        rc2 = 1

        While rc2 <> 0
            rc2 = InStr(rc2 + 1, Conjugaison.Text, Chr(10))
            If rc2 = 0 Then Exit While
            Conjugaison.Select(rc2 - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
        '***********************************************************
    End Sub
#End Region
#Region "Passé Simple"

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim radicalPaSi As String
        ' Endings are padded to five characters. Each row is radical.Text + ending, for example
        ' "m" + "us".
        Dim terminaison() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim i As Integer
        Dim conjug As String
        'un radical -1
        radicalPaSi = radical.Text.Substring(0, Len(radical.Text) - 1)
        conjug = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And i = 0 Then
                'voyelle -> cas spécial pour le pronom
                conjug = conjug + pronom(6) + vbTab + radical.Text + terminaison(i) + vbNewLine
            Else
                ' For "mouvoir" this row reads "je" + tabs + "mus".
                conjug = conjug + pronom(i) + vbTab + radical.Text + terminaison(i) + vbNewLine
            End If
        Next
        Conjugaison.Text = conjug
        '****************************************
        'passage à la ligne
        Dim rc2 As Integer 'pour tester une ligne complète
        rc2 = 1

        While rc2 <> 0
            rc2 = InStr(rc2 + 1, Conjugaison.Text, Chr(10))
            If rc2 = 0 Then Exit While
            ' Five-character endings, so the selection starts at rc2 - 6 with length 5.
            Conjugaison.Select(rc2 - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
        '***********************************************************
    End Sub
#End Region
#Region "Passé Composé"

    'pour le passé composé on utilise un verbe auxiliaire + participe passé
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' The trailing space belongs to each form so that the search below matches the whole word
        ' and the blue colour stops before the participle.
        Dim verbeAuxiliairePC() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim i As Integer
        Dim x, lon As Integer
        Dim conjug As String
        ' The first person is always "j' " because every auxiliary form starts with a vowel, so no
        ' premiereL test is needed.
        Dim pronomPC() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        conjug = ""
        For i = 0 To 5
            conjug = conjug + pronomPC(i) + vbTab + verbeAuxiliairePC(i) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = conjug
        '****************************************
        'traverser toutes les rangées
        x = 1
        For i = 0 To 5
            ' Each search begins one past the previous match. This matters when two entries are
            ' equal, as with "avais " twice in the plus-que-parfait: the second search then finds
            ' the next row instead of the same spot.
            x = InStr(x + 1, Conjugaison.Text, verbeAuxiliairePC(i))
            'coloration de l'auxiliaire
            lon = verbeAuxiliairePC(i).Length
            ' x is the 1-based match position, so x - 1 is the 0-based start for Select. The
            ' length includes the trailing space.
            Conjugaison.Select(x - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next
        '***********************************************************
    End Sub
#End Region

#Region "Plus que parfait"
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i As Integer
        Dim x, lon As Integer
        Dim conjug As String
        ' These are the imperfect forms of the auxiliary; their trailing spaces work the same way
        ' as in the passé composé.
        Dim verbeAuxiliairePlusP() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomPC() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        conjug = ""
        'temps composé
        For i = 0 To 5
            conjug = conjug + pronomPC(i) + vbTab + verbeAuxiliairePlusP(i) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = conjug
        '****************************************
        'traverser toutes les rangées
        x = 1
        For i = 0 To 5
            ' Same forward search as the passé composé, so the two "avais " entries land on rows 1
            ' and 2.
            x = InStr(x + 1, Conjugaison.Text, verbeAuxiliairePlusP(i))
            'coloration de l'auxiliaire
            lon = verbeAuxiliairePlusP(i).Length
            Conjugaison.Select(x - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next
        '***********************************************************
    End Sub
#End Region

#Region "Passé antérieur"
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i As Integer
        Dim x, lon As Integer
        Dim conjug As String
        ' These are the passé simple forms of the auxiliary. The repeated "eus " relies on the
        ' forward search below.
        Dim verbeAuxiliairePA() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomPC() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        conjug = ""
        'temps composé
        For i = 0 To 5
            conjug = conjug + pronomPC(i) + vbTab + verbeAuxiliairePA(i) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = conjug
        '****************************************
        'traverser toutes les rangées
        x = 1
        For i = 0 To 5
            x = InStr(x + 1, Conjugaison.Text, verbeAuxiliairePA(i))
            'coloration de l'auxiliaire
            lon = verbeAuxiliairePA(i).Length
            Conjugaison.Select(x - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next
        '***********************************************************
    End Sub
#End Region
#Region "Futur antérieur"
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i As Integer
        Dim x, lon As Integer
        Dim conjug As String
        ' These are the future forms of the auxiliary. The search below colours each one in turn.
        Dim verbeAuxiliaireFA() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomPC() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        conjug = ""
        'temps composé
        For i = 0 To 5
            conjug = conjug + pronomPC(i) + vbTab + verbeAuxiliaireFA(i) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = conjug
        '****************************************
        'traverser toutes les rangées
        x = 1
        For i = 0 To 5
            x = InStr(x + 1, Conjugaison.Text, verbeAuxiliaireFA(i))
            'coloration de l'auxiliaire
            lon = verbeAuxiliaireFA(i).Length
            Conjugaison.Select(x - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next
        '***********************************************************
    End Sub
#End Region


    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer keeps the chosen infinitive so the Activated handler can rebuild the same
        ' values later.
        Aconjuguer = infinitif.Text
        ' Dropping six characters removes "ouvoir": "mouvoir" gives "m", "promouvoir" gives
        ' "prom". An item shorter than six characters would make Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)

        ' These two verbs take a participle without the circumflex ("ému", "promu"); the others
        ' get "û", as in "mû".
        If infinitif.Text = "émouvoir" Or infinitif.Text = "promouvoir" Then
            participe.Text = radical.Text + "u"
        Else
            participe.Text = radical.Text + "û"
        End If
        ' The first letter is taken from the infinitive, which shares its first letter with the
        ' stem.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus. It repeats the derivation from Aconjuguer,
    ''' so this handler and the verb handler must stay in step.
    ''' </summary>
    Private Sub TroisiemeMouvoir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)

        If infinitif.Text = "émouvoir" Or infinitif.Text = "promouvoir" Then
            participe.Text = radical.Text + "u"
        Else
            participe.Text = radical.Text + "û"
        End If
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form through its default instance; that form is not built from
        ' this one's fields here.
        TroisiemeMouvoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first, then this form.
        TroisiemeMouvoirS.Close()
        Me.Close()
    End Sub
End Class
