''' <summary>
''' Builds conjugation tables in the Conjugaison box, one button per tense, for infinitives whose
''' last four letters are cut off to leave a stem that takes endings such as -ns, -gnons and -ndrai.
''' Picking a verb in Verbes, or activating the form, sets three values from the infinitive (shared
''' through Aconjuguer): radical.Text, participe.Text and premiereL. Every tense handler reads these
''' values, so one of those two events must run before any button is clicked. Simple tenses join a
''' pronoun, the radical and a padded ending on each line, then walk the line feeds to turn each
''' ending red. Compound tenses join a pronoun, a form of avoir and the participle, then search for
''' each auxiliary to turn it blue.
''' </summary>
Public Class TroisiemeCraindre
    ''' <summary>
    ''' First character of the infinitive. When it is a, e, i, o, u or é, the first-person line uses
    ''' the elided pronoun.
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Pronoun labels padded with tabs so the verb column lines up. Index 6, "j'", replaces index 0
    ''' only for a verb that starts with a vowel.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim Ch As String
        ' Each ending is padded with spaces to five characters, so every line has the same length
        ' before its line break, and the fixed colour offset below depends on that.
        Dim Chaine() As String = {"ns   ", "ns   ", "nt   ", "gnons", "gnez ", "gnent"}
        Dim i As Integer
        Const L As Integer = 5

        Ch = ""
        For i = 0 To 5
            ' Only the first-person line (i = 0) can switch to the elided pronoun. For example,
            ' with radical "crai" the line reads "je", tabs, then "crains".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ch = Ch & pronom(6) & vbTab & radical.Text & Chaine(i) & vbCrLf
            Else
                Ch = Ch & pronom(i) & vbTab & radical.Text & Chaine(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = Ch

        ' Mise en rouge de la dernière lettre du verbe
        i = 1
        While i <> 0
            ' InStr is 1-based, and searching from i + 1 moves past the previous line feed. A
            ' result of 0 means no line feed remains, and the loop exits before selecting
            ' anything.
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            ' Select is 0-based, and the offset assumes each line ends in a single LF in
            ' Conjugaison.Text. An LF at 1-based position 20 leaves the five-character ending at
            ' 0-based 14 to 18, so Select(20 - 6, 5) covers it, trailing spaces included.
            Conjugaison.Select(i - 6, L)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim Ch As String
        ' Endings are padded to seven characters, so the selection below uses offset 8 and length
        ' 7, following the same L + 1 rule as the present.
        Dim Chaine() As String = {"gnais  ", "gnais  ", "gnait  ", "gnions ", "gniez  ", "gnaient"}
        Dim i As Integer
        Const L As Integer = 7

        Ch = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ch = Ch & pronom(6) & vbTab & radical.Text & Chaine(i) & vbCrLf
            Else
                Ch = Ch & pronom(i) & vbTab & radical.Text & Chaine(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = Ch

        ' Mise en rouge de la dernière lettre du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While

            Conjugaison.Select(i - 8, L)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim Ch As String
        ' Endings are padded to six characters. For example, "crai" & "ndrai" gives "craindrai".
        Dim Chaine() As String = {"ndrai ", "ndras ", "ndra  ", "ndrons", "ndrez ", "ndront"}
        Dim i As Integer
        Const L As Integer = 6

        Ch = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ch = Ch & pronom(6) & vbTab & radical.Text & Chaine(i) & vbCrLf
            Else
                Ch = Ch & pronom(i) & vbTab & radical.Text & Chaine(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = Ch

        ' Mise en rouge de la dernière lettre du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While

            ' Offset 7 with length 6 selects the six-character padded ending before each line
            ' feed.
            Conjugaison.Select(i - 7, L)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim Ch As String
        ' Only the tu, nous and vous forms appear, with no pronoun column, so each line holds just
        ' the radical and the ending.
        Dim Chaine() As String = {"ns   ", "gnons", "gnez "}
        Dim i As Integer
        Const L As Integer = 5

        Ch = ""
        For i = 0 To 2
            Ch = Ch & radical.Text & Chaine(i) & vbCrLf
        Next i
        Conjugaison.Text = Ch

        ' Mise en rouge de la dernière lettre du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While

            Conjugaison.Select(i - 6, L)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim Ch As String
        ' Seven-character endings are added to radical.Text: "crai" & "gnis" gives "craignis".
        ' Colouring uses offset 8 and length 7.
        Dim Chaine() As String = {"gnis   ", "gnis   ", "gnit   ", "gnîmes ", "gnîtes ", "gnirent"}
        Dim rad As String
        Dim i As Integer
        Const L As Integer = 7

        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        Ch = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ch = Ch & pronom(6) & vbTab & radical.Text & Chaine(i) & vbCrLf
            Else
                Ch = Ch & pronom(i) & vbTab & radical.Text & Chaine(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = Ch

        ' Mise en rouge de la dernière lettre du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While

            Conjugaison.Select(i - 8, L)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' déclaration des constantes                          
        Dim avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local pronom hides the field and always puts "j'" first, because every auxiliary
        ' form in avoir begins with a vowel.
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        '  pour "passe composé" déclaration des variables                  
        Dim Ch As String
        Dim i As Integer
        Dim j As Integer
        Dim L As Integer

        ' pour "passe composé" Mise en place du verbe dans la zone "conjugaison"
        Ch = ""
        For i = 0 To 5
            ' Each line holds the pronoun, tabs, the auxiliary with its trailing space, then the
            ' participle, for example "j'", tabs, "ai craint".
            Ch = Ch & pronom(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ch

        ' pour "passe composé" Mise en bleu foncé de l'auxiliaire "avoir"
        i = 1
        j = 0
        ' Each search starts one past the previous match, so the six auxiliaries are found in row
        ' order. i - 1 turns the 1-based InStr result into the 0-based start for Select, and the
        ' selected length includes the trailing space.
        Do
            i = InStr(i + 1, Conjugaison.Text, avoir(j))
            L = avoir(j).Length
            Conjugaison.Select(i - 1, L)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' déclaration des constantes                          
        Dim avoir() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        '  pour "plus que parfait" déclaration des variables                  
        Dim Ch As String
        Dim i As Integer
        Dim j As Integer
        Dim L As Integer

        ' pour "plus que parfait" Mise en place du verbe dans la zone "conjugaison"
        Ch = ""
        For i = 0 To 5
            Ch = Ch & pronom(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ch

        ' pour "plus parfait" Mise en bleu foncé de l'auxiliaire "avoir"
        i = 1
        j = 0
        Do
            ' Uses the same row-by-row search as the passé composé, here over the imperfect forms
            ' of avoir.
            i = InStr(i + 1, Conjugaison.Text, avoir(j))
            L = avoir(j).Length
            Conjugaison.Select(i - 1, L)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' déclaration des constantes                          
        Dim avoir() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        '  pour "passe antérieur" déclaration des variables                  
        Dim Ch As String
        Dim i As Integer
        Dim j As Integer
        Dim L As Integer

        ' pour "passe antérieur" Mise en place du verbe dans la zone "conjugaison"
        Ch = ""
        For i = 0 To 5
            Ch = Ch & pronom(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ch

        ' pour "passe antérieur" Mise en bleu foncé de l'auxiliaire "avoir"
        i = 1
        j = 0
        Do
            ' Uses the same row-by-row search, over the past simple forms of avoir.
            i = InStr(i + 1, Conjugaison.Text, avoir(j))
            L = avoir(j).Length
            Conjugaison.Select(i - 1, L)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' déclaration des constantes                          
        Dim avoir() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        '  pour "futur antérieur" déclaration des variables                  
        Dim Ch As String
        Dim i As Integer
        Dim j As Integer
        Dim L As Integer

        ' pour "futur antérieur" Mise en place du verbe dans la zone "conjugaison"
        Ch = ""
        For i = 0 To 5
            Ch = Ch & pronom(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ch

        ' pour "futur antérieur" Mise en bleu foncé de l'auxiliaire "avoir"
        i = 1
        j = 0
        Do
            ' Uses the same row-by-row search, over the future forms of avoir.
            i = InStr(i + 1, Conjugaison.Text, avoir(j))
            L = avoir(j).Length
            Conjugaison.Select(i - 1, L)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer keeps the chosen infinitive so the Activated handler can rebuild the same
        ' fields later.
        Aconjuguer = infinitif.Text
        ' "craindre" has eight characters, so Substring(0, 4) gives radical "crai" and participe
        ' becomes "craint". An infinitive shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeCraindre_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form is activated. It rebuilds the radical, participle and first
        ' letter from Aconjuguer using the same rules as the list handler, so the buttons always
        ' use the last chosen verb.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of TroisiemeCraindreS.
        My.Forms.TroisiemeCraindreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeCraindreS form first, then this form.
        My.Forms.TroisiemeCraindreS.Close()
        Me.Close()
    End Sub
End Class
