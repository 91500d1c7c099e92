Public Class TroisiemeMettre

    ''' <summary>
    ''' The tabs line up the verb column. Index 6 is the elided form used before a vowel, so the
    ''' array holds seven entries while the loops use only 0 to 5.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    ''' <summary>
    ''' First letter of the infinitive, set on a verb change or on activation. The tense buttons
    ''' test it to choose "j'" over "je".
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim t, j As Integer
        ' Every ending is padded to six characters so that the fixed-width selection below covers
        ' exactly the ending on each line. Changing an ending's length without re-padding shifts
        ' the red colouring.
        Dim terminaison() As String = {"ets   ", "ets   ", "et    ", "ettons", "ettez ", "ettent"}

        Dim conjug As String = ""
        For t = 0 To 5
            ' Only the first person singular elides. "é" is listed so that "émettre" gives
            ' "j'émets".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And t = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & terminaison(t) & vbCrLf
            Else
                conjug = conjug & pronom(t) & vbTab & radical.Text & terminaison(t) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        ' InStr is 1-based, so the LF sits at index j-1 and Select(j-7, 6) covers the six
        ' characters just before it. This only holds if the box keeps each line break as a single
        ' LF after the CRLF text is set. Example with "mettre": "je", two tabs, a tab, "m", "ets
        ' " puts the LF at index 13; InStr returns 14, and Select(7, 6) takes "ets   ".
        j = 1
        While j <> 0
            'cherche le prochain \n dans le text'',  à partir de la position j+1 dans text
            ' renvoie la position dans le texte du car recherché ou 0 si non trouvé
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            'On renvoie la ligne précédente soit j-2
            'on cherche ensuite 6 caractères à mettre en rouge à partir de j-7
            Conjugaison.Select(j - 7, 6)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim t, j As Integer
        ' Imparfait endings are padded to eight characters, matching Select(j - 9, 8) below.
        Dim terminaison() As String = {"ettais  ", "ettais  ", "ettait  ", "ettions ", "ettiez  ", "ettaient"}
        Dim conjug As String = ""
        For t = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And t = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & terminaison(t) & vbCrLf
            Else
                conjug = conjug & pronom(t) & vbTab & radical.Text & terminaison(t) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        j = 1
        While j <> 0
            'cherche le prochain \n dans le text'',  à partir de la position j+1 dans text
            'renvoie la position dans le texte du car recherché ou 0 si non trouvé
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            'On renvoie la ligne précédente soit j-2
            'cherche 8 caractères à mettre en rouge à partir de j-9
            Conjugaison.Select(j - 9, 8)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim t, j As Integer
        ' Futur endings are padded to seven characters, matching Select(j - 8, 7) below.
        Dim terminaison() As String = {"ettrai ", "ettras ", "ettra  ", "ettrons", "ettrez ", "ettront"}
        Dim conjug As String = ""
        For t = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And t = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & terminaison(t) & vbCrLf
            Else
                conjug = conjug & pronom(t) & vbTab & radical.Text & terminaison(t) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        j = 1
        While j <> 0
            'cherche le prochain \n dans le text'',  à partir de la position j+1 dans text
            'renvoie la position dans le texte du car recherché ou 0 si non trouvé
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            'On renvoie la ligne précédente soit j-2
            'cherche 7 caractères à mettre en rouge à partir de j-8
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim t, j As Integer
        ' There is no pronoun column here, but the endings keep the six-character width, so the
        ' same offset as the present applies.
        Dim terminaison() As String = {"ets   ", "ettons", "ettez "}
        Dim conjug As String = ""
        For t = 0 To 2
            conjug = conjug & radical.Text & terminaison(t) & vbCrLf
        Next
        Conjugaison.Text = conjug
        j = 1
        While j <> 0
            'cherche le prochain \n dans le text'',  à partir de la position j+1 dans text
            'renvoie la position dans le texte du car recherché ou 0 si non trouvé
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            'On renvoie la ligne précédente soit j-2
            'cherche 6 caractères à mettre en rouge à partir de j-7
            Conjugaison.Select(j - 7, 6)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim t, j As Integer
        ' These endings go straight onto the radical: "m" + "is" gives "mis". The five-character
        ' width matches Select(j - 6, 5).
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim conjug, radi As String
        radi = radical.Text.Substring(0, Len(radical.Text) - 1)
        conjug = ""
        For t = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And t = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & terminaison(t) & vbCrLf
            Else
                conjug = conjug & pronom(t) & vbTab & radical.Text & terminaison(t) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjug
        j = 1
        While j <> 0
            'cherche le prochain \n dans le text'',  à partir de la position j+1 dans text
            ' renvoie la position dans le texte du car recherché ou 0 si non trouvé
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            'On renvoie la ligne précédente soit j-2
            'cherche 5 caractères à mettre en rouge à partir de j-6
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim terminaisonA() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local list shadows the field. The auxiliary always starts with a vowel, so the
        ' first person is always "j'".
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim t, j, ln As Integer
        Dim conjug As String
        conjug = ""
        For t = 0 To 5
            conjug = conjug & pronom(t) & vbTab & terminaisonA(t) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        ' Each search starts just past the previous hit, so the six auxiliaries are found in line
        ' order. j-1 turns InStr's 1-based result into the box's 0-based index. This relies on no
        ' auxiliary string appearing earlier in its own line.
        j = 1
        For t = 0 To 5
            'cherche la position de la terminaison A dans text
            j = InStr(j + 1, Conjugaison.Text, terminaisonA(t))
            'on longueur de la terminaison pour la mettre en bleu
            ln = terminaisonA(t).Length
            'cherche ln caractères à mettre en bleu à partir de j-1
            Conjugaison.Select(j - 1, ln)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub


    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same search-and-colour scheme as the passé composé. The trailing space of each auxiliary
        ' is part of the blue span.
        Dim terminaisonA() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim t, j, ln As Integer
        Dim conjug As String
        conjug = ""
        For t = 0 To 5
            conjug = conjug & pronom(t) & vbTab & terminaisonA(t) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        j = 1
        For t = 0 To 5
            'cherche la position de la terminaison A dans text
            j = InStr(j + 1, Conjugaison.Text, terminaisonA(t))
            'on longueur de la terminaison pour la mettre en bleu
            ln = terminaisonA(t).Length
            'cherche ln caractères à mettre en bleu à partir de j-1
            Conjugaison.Select(j - 1, ln)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim terminaisonA() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim t, j, ln As Integer
        Dim conjug As String
        conjug = ""
        For t = 0 To 5
            conjug = conjug & pronom(t) & vbTab & terminaisonA(t) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        j = 1
        For t = 0 To 5
            'cherche la position de la terminaison A dans text
            j = InStr(j + 1, Conjugaison.Text, terminaisonA(t))
            'on longueur de la terminaison pour la mettre en bleu
            ln = terminaisonA(t).Length
            'cherche ln caractères à mettre en bleu à partir de j-1
            Conjugaison.Select(j - 1, ln)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim terminaisonA() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim t, j, ln As Integer
        Dim conjug As String
        conjug = ""
        For t = 0 To 5
            conjug = conjug & pronom(t) & vbTab & terminaisonA(t) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = conjug
        j = 1
        For t = 0 To 5
            'cherche la position de la terminaison A dans text
            j = InStr(j + 1, Conjugaison.Text, terminaisonA(t))
            'on longueur de la terminaison pour la mettre en bleu
            ln = terminaisonA(t).Length
            'cherche ln caractères à mettre en bleu à partir de j-1
            Conjugaison.Select(j - 1, ln)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Kept in the module field so that the Activated handler shows the same verb when the
        ' window comes back.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Drops the five letters "ettre": "promettre" gives "prom" and the participle "promis".
        ' Every list item must end in "ettre" for the radical to be right.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs every time the window is activated, so the labels always follow the module field. The
    ''' field must hold an infinitive of at least five characters, or Substring throws.
    ''' </summary>
    Private Sub TroisiemeMettre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        My.Forms.TroisiemeMettreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive and conditional window as well, before this one.
        My.Forms.TroisiemeMettreS.Close()
        Me.Close()
    End Sub
End Class
