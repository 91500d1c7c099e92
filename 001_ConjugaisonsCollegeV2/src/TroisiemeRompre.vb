''' <summary>
''' Indicative and imperative view for verbs conjugated like rompre. The stem is the infinitive
''' minus its last two letters, and the past participle is the stem plus "u".
''' </summary>
Public Class TroisiemeRompre
    Private premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are je to ils, in order. Index 6 is the elided first person used before a
    ''' vowel. The tabs pad each pronoun so the verb forms line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe As String
        Dim cpt1 As Integer

        ' Every ending is padded with spaces to three characters, so one fixed selection width
        ' fits every line.
        terminaison(0) = "s  " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "s  " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "t  " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "ons" 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "ez " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "ent" 'terminaison de la 3eme personne du pluriel
        finVerbe = ""

        For cpt1 = 0 To 5
            ' Only the first person is elided. For example "interrompre" gives "j' interromps",
            ' while "rompre" keeps "je romps". The other simple tenses use the same rule.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt1 = 0 Then
                finVerbe = finVerbe & pronom(6) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            Else
                finVerbe = finVerbe & pronom(cpt1) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            End If
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        ' The text read back from a RichTextBox holds only a line feed at each line end. With the
        ' feed at 1-based position p, Select(p - 4, 3) covers the three characters just before it,
        ' which is the padded ending.
        cpt1 = 1
        While cpt1 <> 0
            ' InStr is 1-based and returns 0 once no line feed is left. The last line also ends
            ' with a line feed, so all six endings get coloured.
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, vbLf)
            If cpt1 = 0 Then
                Exit While
            End If
            Conjugaison.Select(cpt1 - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe As String
        Dim cpt1 As Integer

        ' These endings are padded to five characters to match Select(cpt1 - 6, 5) below.
        terminaison(0) = "ais  " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "ais  " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "ait  " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "ions " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "iez  " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "aient" 'terminaison de la 3eme personne du pluriel
        finVerbe = ""

        For cpt1 = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt1 = 0 Then
                finVerbe = finVerbe & pronom(6) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            Else
                finVerbe = finVerbe & pronom(cpt1) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            End If
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        cpt1 = 1
        While cpt1 <> 0
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, vbLf)
            If cpt1 = 0 Then
                Exit While
            End If
            Conjugaison.Select(cpt1 - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe As String
        Dim cpt1 As Integer

        ' These endings are padded to four characters to match Select(cpt1 - 5, 4) below. They
        ' attach to the full stem, so "romp" + "rai" gives "romprai".
        terminaison(0) = "rai " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "ras " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "ra  " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "rons" 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "rez " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "ront" 'terminaison de la 3eme personne du pluriel
        finVerbe = ""

        For cpt1 = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt1 = 0 Then
                finVerbe = finVerbe & pronom(6) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            Else
                finVerbe = finVerbe & pronom(cpt1) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            End If
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        cpt1 = 1
        While cpt1 <> 0
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, vbLf)
            If cpt1 = 0 Then
                Exit While
            End If
            Conjugaison.Select(cpt1 - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        'affichage des terminaisons
        Dim terminaison(2), finVerbe As String
        Dim cpt1 As Integer

        ' The imperative has only tu, nous and vous, and no pronoun is shown.
        terminaison(0) = "s  " 'terminaison de la 2eme personne du singulier
        terminaison(1) = "ons" 'terminaison de la 1ere personne du pluriel
        terminaison(2) = "ez " 'terminaison de la 2eme personne du pluriel
        finVerbe = ""

        For cpt1 = 0 To 2
            finVerbe = finVerbe & radical.Text & terminaison(cpt1) & vbNewLine
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        cpt1 = 1
        While cpt1 <> 0
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, vbLf)
            If cpt1 = 0 Then
                Exit While
            End If
            Conjugaison.Select(cpt1 - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe, radic As String
        Dim cpt1 As Integer
        ' These endings are padded to five characters to match Select(cpt1 - 6, 5) below. They
        ' attach to the full stem, so "romp" + "is" gives "rompis".
        terminaison(0) = "is   " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "is   " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "it   " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "îmes " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "îtes " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "irent" 'terminaison de la 3eme personne du pluriel
        radic = radical.Text.Substring(0, Len(radical.Text) - 1)
        finVerbe = ""
        For cpt1 = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt1 = 0 Then
                finVerbe = finVerbe & pronom(6) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            Else
                finVerbe = finVerbe & pronom(cpt1) & vbTab & radical.Text & terminaison(cpt1) & vbNewLine
            End If
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe

        cpt1 = 1
        While cpt1 <> 0
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, vbLf)
            If cpt1 = 0 Then
                Exit While
            End If
            Conjugaison.Select(cpt1 - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe, radic(), pronom(5) As String
        Dim cpt1, larg, cpt2 As Integer
        terminaison(0) = "ai " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "as " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "a " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "avons " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "avez " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "ont " 'terminaison de la 3eme personne du pluriel
        ' radic refers to the same array as terminaison. It is used both to build the lines and as
        ' the search keys for colouring.
        radic = terminaison
        ' The auxiliary always starts with a vowel, so this local list holds the elided "j'" in
        ' slot 0. It hides the class field inside this method.
        pronom(0) = "j' " & vbTab & vbTab 'pronom de la 1ere personne du singulier
        pronom(1) = "tu " & vbTab & vbTab 'pronom de la 2eme personne du singulier
        pronom(2) = "il, elle, on " 'pronom de la 3eme personne du singulier
        pronom(3) = "nous " & vbTab 'pronom de la 1ere personne du pluriel
        pronom(4) = "vous " & vbTab 'pronom de la 2eme personne du pluriel
        pronom(5) = "ils, elles " & vbTab 'pronom de la 3eme personne du pluriel
        finVerbe = ""
        For cpt1 = 0 To 5
            ' Each line is pronoun, auxiliary, then participle, for example "j'" then "ai rompu".
            finVerbe = finVerbe & pronom(cpt1) & vbTab & radic(cpt1) & participe.Text & vbNewLine 'ajout au couple verbe + terminaison + sauvegarde
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe

        'coloriage
        cpt1 = 1
        For cpt2 = 0 To 5
            ' The search starts just past the previous hit, so each auxiliary must appear after
            ' the one before it. The key includes the trailing space, and that space is coloured
            ' too. The 1-based hit is turned into a 0-based start by subtracting 1.
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, radic(cpt2))
            larg = radic(cpt2).Length
            Conjugaison.Select(cpt1 - 1, larg)
            Conjugaison.SelectionColor = Color.Blue
        Next cpt2
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe, radic(), pronom(5) As String
        Dim cpt1, larg, cpt2 As Integer

        terminaison(0) = "avais " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "avais " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "avait " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "avions " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "aviez " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "avaient " 'terminaison de la 3eme personne du pluriel
        radic = terminaison
        pronom(0) = "j' " & vbTab & vbTab 'pronom de la 1ere personne du singulier
        pronom(1) = "tu " & vbTab & vbTab 'pronom de la 2eme personne du singulier
        pronom(2) = "il, elle, on " 'pronom de la 3eme personne du singulier
        pronom(3) = "nous " & vbTab 'pronom de la 1ere personne du pluriel
        pronom(4) = "vous " & vbTab 'pronom de la 2eme personne du pluriel
        pronom(5) = "ils, elles " & vbTab 'pronom de la 3eme personne du pluriel
        finVerbe = ""
        For cpt1 = 0 To 5
            finVerbe = finVerbe & pronom(cpt1) & vbTab & radic(cpt1) & participe.Text & vbNewLine 'ajout au couple verbe + terminaison + sauvegarde
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        'coloriage
        cpt1 = 1
        For cpt2 = 0 To 5
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, radic(cpt2))
            larg = radic(cpt2).Length
            Conjugaison.Select(cpt1 - 1, larg)
            Conjugaison.SelectionColor = Color.Blue
        Next cpt2
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe, radic(), pronom(5) As String
        Dim cpt1, larg, cpt2 As Integer
        terminaison(0) = "eus " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "eus " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "eut " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "eûmes " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "eûtes " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "eurent " 'terminaison de la 3eme personne du pluriel
        radic = terminaison
        pronom(0) = "j' " & vbTab & vbTab 'pronom de la 1ere personne du singulier
        pronom(1) = "tu " & vbTab & vbTab 'pronom de la 2eme personne du singulier
        pronom(2) = "il, elle, on " 'pronom de la 3eme personne du singulier
        pronom(3) = "nous " & vbTab 'pronom de la 1ere personne du pluriel
        pronom(4) = "vous " & vbTab 'pronom de la 2eme personne du pluriel
        pronom(5) = "ils, elles " & vbTab 'pronom de la 3eme personne du pluriel
        finVerbe = ""
        For cpt1 = 0 To 5
            finVerbe = finVerbe & pronom(cpt1) & vbTab & radic(cpt1) & participe.Text & vbNewLine 'ajout au couple verbe + terminaison + sauvegarde
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        'coloriage
        cpt1 = 1
        For cpt2 = 0 To 5
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, radic(cpt2))
            larg = radic(cpt2).Length
            Conjugaison.Select(cpt1 - 1, larg)
            Conjugaison.SelectionColor = Color.Blue
        Next cpt2
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        'affichage des terminaisons
        Dim terminaison(5), finVerbe, radic(), pronom(5) As String
        Dim cpt1, larg, cpt2 As Integer
        terminaison(0) = "aurai " 'terminaison de la 1ere personne du singulier
        terminaison(1) = "auras " 'terminaison de la 2eme personne du singulier
        terminaison(2) = "aura " 'terminaison de la 3eme personne du singulier
        terminaison(3) = "aurons " 'terminaison de la 1ere personne du pluriel
        terminaison(4) = "aurez " 'terminaison de la 2eme personne du pluriel
        terminaison(5) = "auront " 'terminaison de la 3eme personne du pluriel
        radic = terminaison
        pronom(0) = "j' " & vbTab & vbTab 'pronom de la 1ere personne du singulier
        pronom(1) = "tu " & vbTab & vbTab 'pronom de la 2eme personne du singulier
        pronom(2) = "il, elle, on " 'pronom de la 3eme personne du singulier
        pronom(3) = "nous " & vbTab 'pronom de la 1ere personne du pluriel
        pronom(4) = "vous " & vbTab 'pronom de la 2eme personne du pluriel
        pronom(5) = "ils, elles " & vbTab 'pronom de la 3eme personne du pluriel
        finVerbe = ""
        For cpt1 = 0 To 5
            finVerbe = finVerbe & pronom(cpt1) & vbTab & radic(cpt1) & participe.Text & vbNewLine 'ajout au couple verbe + terminaison + sauvegarde
        Next cpt1
        'affichage dans RichTextBox
        Conjugaison.Text = finVerbe
        'coloriage
        cpt1 = 1
        For cpt2 = 0 To 5
            cpt1 = InStr(cpt1 + 1, Conjugaison.Text, radic(cpt2))
            larg = radic(cpt2).Length
            Conjugaison.Select(cpt1 - 1, larg)
            Conjugaison.SelectionColor = Color.Blue
        Next cpt2
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' The choice is stored in the shared value before anything else. Activated reloads from
        ' that value, so without this the chosen verb would be lost on the next activation.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' This drops the last two letters. For example "corrompre" (9 letters) gives "corromp" (7)
        ' and the participle "corrompu". An infinitive shorter than two characters would make
        ' Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub TroisiemeRompre_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs each time the form gets focus, for example when coming back from the
        ' subjunctive window. It rebuilds the stem, the participle and the first letter from the
        ' shared value. premiereL is set only here and in the list handler.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        My.Forms.TroisiemeRompreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion subjunctive and conditional form is closed together with this one.
        My.Forms.TroisiemeRompreS.Close()
        Me.Close()
    End Sub
End Class
