Public Class TroisiemeAller

#Region "Boutons"

    'Bouton indicatif présent
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"vais  ", "vas   ", "va    ", "allons", "allez ", "vont  "}

        'Déclaration des variables
        Dim i As Integer, conj As String
        conj = ""

        'Structure répétitive
        For i = 0 To 5
            ' Every form in temps is padded to 6 characters so it ends right before the line
            ' break. The highlight loop below selects the 6 characters before each break, so a
            ' form of another width would be cut or would take in the tab.
            conj = conj & pronom(i) & vbTab & temps(i) & vbNewLine
        Next i

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = conj

        'Valeur initiale de la variable
        i = 1

        'Structure répétitive
        While (i <> 0)
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'si plus de caractère identique dans la chaine, alors Exit While
            If i = 0 Then
                ' The search looks for vbLf although vbNewLine was written, because the
                ' RichTextBox stores each break as a single line feed. i is the 1-based position
                ' of that character, so i - 7 is the 0-based start of the 6 characters before it.
                ' For example, a break found at 13 gives Select(6, 6), which covers indices 6 to
                ' 11. Starting at i + 1 skips the break already found, and InStr returns 0 after
                ' the last one.
                Exit While
            Else
                'Sélection des caractères
                Conjugaison.Select(i - 7, 6)
                'Couleur du texte
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    'Bouton indicatif imparfait
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"allais  ", "allais  ", "allait  ", "allions ", "alliez  ", "allaient"}

        'Déclaration des variables
        Dim i As Integer, conj As String
        conj = ""

        'Structure répétitive
        For i = 0 To 5
            ' Imparfait forms are padded to 8 characters, the length of "allaient", to match
            ' Select(i - 9, 8).
            conj = conj & pronom(i) & vbTab & temps(i) & vbNewLine
        Next i

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = conj

        'Valeur initiale de la variable
        i = 1

        'Structure répétitive
        While (i <> 0)
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'si plus de caractère identique dans la chaine, alors Exit While
            If i = 0 Then
                Exit While
            Else

                'Sélection des caractères
                Conjugaison.Select(i - 9, 8)
                'Couleur du texte
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    'Bouton indicatif futur
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}

        'Déclaration des variables
        Dim i As Integer, conj As String
        conj = ""

        'Structure répétitive
        For i = 0 To 5
            ' Futur forms are padded to 5 characters, the length of "irons" and "iront", to match
            ' Select(i - 6, 5).
            conj = conj & pronom(i) & vbTab & temps(i) & vbNewLine
        Next i

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = conj

        'Valeur initiale de la variable
        i = 1

        'Structure répétitive
        While (i <> 0)
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'si plus de caractère identique dans la chaine, alors Exit While
            If i = 0 Then
                Exit While
            Else

                'Sélection des caractères
                Conjugaison.Select(i - 6, 5)
                'Couleur du texte
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    'Bouton impératif
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        'Déclaration des variables (conjugaison)
        Dim temps() As String = {" va    ", " allons", " allez "}

        'Déclaration des variables
        Dim i As Integer, conj As String
        conj = ""

        'Structure répétitive
        For i = 0 To 2
            ' There is no pronoun here, so each line is a leading space plus a 6-character form.
            ' Select(i - 7, 6) therefore leaves the leading space out.
            conj = conj & temps(i) & vbNewLine
        Next i

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = conj

        'Valeur initiale de la variable
        i = 1

        'Structure répétitive
        While (i <> 0)
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'si plus de caractère identique dans la chaine, alors Exit While
            If i = 0 Then
                Exit While
            Else

                'Sélection des caractères
                Conjugaison.Select(i - 7, 6)
                'Couleur du texte
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    'Bouton passé simple
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"allai   ", "allas   ", "alla    ", "allâmes ", "allâtes ", "allèrent"}

        'Déclaration des variables
        Dim i As Integer, conj As String
        conj = ""

        'Structure répétitive
        For i = 0 To 5
            ' Passé simple forms are padded to 8 characters, the length of "allèrent", to match
            ' Select(i - 9, 8). Each accented letter counts as one character.
            conj = conj & pronom(i) & vbTab & temps(i) & vbNewLine
        Next i

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = conj

        'Valeur initiale de la variable
        i = 1

        'Structure répétitive
        While (i <> 0)
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'si plus de caractère identique dans la chaine, alors Exit While
            If i = 0 Then
                Exit While
            Else
                'Sélection des caractères
                Conjugaison.Select(i - 9, 8)
                'Couleur du texte
                Conjugaison.SelectionColor = Color.Red

            End If
        End While

    End Sub

    'Bouton passé composé
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}

        'Déclaration des variables
        Dim cont As String, i, j As Integer, longmot As Integer
        cont = ""

        'Structure répétitive
        For i = 0 To 2
            ' Indices 0 to 2 (je, tu, il/on) take the participle unchanged. The agreement cases
            ' follow in pronom order, so reordering pronom means changing these index ranges.
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & vbNewLine
        Next i

        ' With être the participle agrees with the subject, so elle adds "e" and gives "allée".
        cont = cont & pronom(3) & vbTab & temps(3) & participe.Text & "e" & vbNewLine

        ' Indices 4 to 6 (nous, vous, ils) add "s" and give "allés".
        For i = 4 To 6
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & "s" & vbNewLine
        Next i

        ' elles adds "es" and gives "allées".
        cont = cont & pronom(7) & vbTab & temps(7) & participe.Text & "es" & vbNewLine

        'Affichage dans le texte de conjugaison 
        Conjugaison.Text = cont

        'Valeur initiale des variables
        i = 1
        ' j walks temps in display order, and i keeps the last match, so each search starts after
        ' the previous one. That is how the repeated "est " and "sont " each land on their own
        ' line. Each form must occur after the previous match; otherwise InStr returns 0 and the
        ' selection start becomes negative.
        j = 0

        'Structure répétitives
        Do
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, temps(j))
            'Compte le nombre caractère
            longmot = temps(j).Length
            'Sélection des caractères
            Conjugaison.Select(i - 1, longmot)
            'Couleur du texte
            Conjugaison.SelectionColor = Color.Blue
            ' The loop runs once per line for j = 0 to 7, so temps needs eight entries. The
            ' highlight includes the trailing space because longmot counts it.
            j = j + 1

        Loop Until j > 7

    End Sub

    'Bouton plus parfait
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"j' 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}

        'Déclaration des variables
        Dim cont As String, i, j As Integer, longmot As Integer
        cont = ""

        'Structure répétitive
        For i = 0 To 2
            ' The lines and agreement endings are laid out the same way as in PasseCompose_Click.
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & vbNewLine
        Next i

        cont = cont & pronom(3) & vbTab & temps(3) & participe.Text & "e" & vbNewLine

        For i = 4 To 6
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & "s" & vbNewLine
        Next i

        cont = cont & pronom(7) & vbTab & temps(7) & participe.Text & "es" & vbNewLine

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = cont

        'Valeur initiale des variables
        i = 1
        ' The repeated "était " and "étaient " are found one after the other because each search
        ' starts past the previous match.
        j = 0

        'Structure répétitives
        Do
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, temps(j))
            'Compte le nombre caractère
            longmot = temps(j).Length
            'Sélection des caractères
            Conjugaison.Select(i - 1, longmot)
            'Couleur du texte
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop Until j > 7

    End Sub

    'Bouton passé antérieur
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}

        'Déclaration des variables
        Dim cont As String, i, j As Integer, longmot As Integer
        cont = ""

        'Structure répétitive
        For i = 0 To 2
            ' The lines and agreement endings are laid out the same way as in PasseCompose_Click.
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & vbNewLine
        Next i

        cont = cont & pronom(3) & vbTab & temps(3) & participe.Text & "e" & vbNewLine

        For i = 4 To 6
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & "s" & vbNewLine
        Next i

        cont = cont & pronom(7) & vbTab & temps(7) & participe.Text & "es" & vbNewLine

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = cont

        'Valeur initiale des variables
        i = 1
        ' "fus  " and "fut  " carry two spaces, and the text contains those same two spaces, so
        ' they still match. The highlight then covers both spaces.
        j = 0

        'Structure répétitives
        Do
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, temps(j))
            'Compte le nombre caractère
            longmot = temps(j).Length
            'Sélection des caractères
            Conjugaison.Select(i - 1, longmot)
            'Couleur du texte
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop Until j > 7

    End Sub

    'Bouton futur antérieur
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        'Déclaration des variables (pronoms)
        Dim pronom() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        'Déclaration des variables (conjugaison)
        Dim temps() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}

        'Déclaration des variables
        Dim cont As String, i, j As Integer, longmot As Integer
        cont = ""

        'Structure répétitive
        For i = 0 To 2
            ' The lines and agreement endings are laid out the same way as in PasseCompose_Click.
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & vbNewLine
        Next i

        cont = cont & pronom(3) & vbTab & temps(3) & participe.Text & "e" & vbNewLine

        For i = 4 To 6
            cont = cont & pronom(i) & vbTab & temps(i) & participe.Text & "s" & vbNewLine
        Next i

        cont = cont & pronom(7) & vbTab & temps(7) & participe.Text & "es" & vbNewLine

        'Affichage dans le texte de conjugaison
        Conjugaison.Text = cont

        'Valeur initiale des variables
        i = 1
        ' "sera " cannot match inside "serai " or "seras " because the search includes the
        ' trailing space.
        j = 0

        'Structure répétitives
        Do
            'Caractère recherché
            i = InStr(i + 1, Conjugaison.Text, temps(j))
            'Compte le nombre caractère
            longmot = temps(j).Length
            'Sélection des caractères
            Conjugaison.Select(i - 1, longmot)
            'Couleur du texte
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop Until j > 7

    End Sub

#End Region

    'Affectation des valeurs dans les labels
    Private Sub TroisiemeAller_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated runs every time the window regains focus, so both labels are reset each time.
        ' The compound-tense buttons read participe.Text and so use this lowercase "allé", not the
        ' designer's "Allé".
        infinitif.Text = Aconjuguer
        participe.Text = "allé"
    End Sub

    'Affichage d'une nouvelle fenêtre pour les modes Subjonctif et Conditionnel
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' This uses the Visual Basic default instance, so repeated clicks show the same window
        ' while it is open.
        TroisiemeAllerS.Show()
    End Sub

    ''' <summary>
    ''' The subjunctive window is closed first so it does not stay open without this window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'Fermeture des fenêtres
        TroisiemeAllerS.Close()
        Me.Close()
    End Sub
End Class
