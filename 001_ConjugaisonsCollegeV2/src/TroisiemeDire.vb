''' <summary>
''' Shows conjugation tables for verbs conjugated like dire in a rich text box, with one button per
''' tense. Choosing a verb in the list or activating the form fills the infinitive, radical and
''' participle boxes and premiereL, and every tense handler reads those values, so one of those two
''' must run first. Simple tenses build each line from a pronoun, a tab, the radical and a
''' fixed-width ending, then colour every ending red by walking the line feeds. Compound tenses join
''' a pronoun, an avoir auxiliary and the participle, then colour the auxiliary blue. The chosen
''' verb is also written to Aconjuguer, which the Activated handler reads back.
''' </summary>
Public Class TroisiemeDire
    ''' <summary>
    ''' Compared against a, e, i, o, u and é to choose the elided pronoun for the first line; any
    ''' other letter, including h or another accented vowel, keeps "je".
    ''' </summary>
    Private premiereL As String ' Première lettre de l'infinitif
    ' Récupération des pronoms personmels pour les différentes phrases
    Private pronom() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim x As Integer
        Dim affiche As String
        ' Every ending is padded to five characters so the colouring below can select a fixed
        ' width. Only the exact infinitives dire and redire get "ites", so redire gives "redites"
        ' while any other verb, for example contredire, gives "contredisez".
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "isons", If(infinitif.Text = "dire" Or infinitif.Text = "redire", "ites ", "isez "), "isent"}
        affiche = ""
        For x = 0 To 5
            ' Only the first person singular (x = 0) switches to pronom(6), the elided form, and
            ' only when premiereL is one of these vowels.
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0) Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaison(x) & vbCrLf
            Else
                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaison(x) & vbCrLf
            End If
        Next
        Conjugaison.Text = affiche
        ' Starting at 1 makes the first search begin at position 2; InStr returns 0 once no line
        ' feed remains, which ends the loop.
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Conjugaison.Text, vbLf)
            If x = 0 Then
                Exit Do
            End If
            ' InStr gives a 1-based position, so a line feed found at 20 sits at index 19, and
            ' Select(14, 5) covers indexes 14 to 18: the padded ending just before it, trailing
            ' spaces included.
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim x As Integer
        Dim affiche As String
        ' Padded to seven characters, the length of "isaient", to match the Select(x - 8, 7)
        ' below.
        Dim terminaison() As String = {"isais  ", "isais  ", "isait  ", "isions ", "isiez  ", "isaient"}
        affiche = ""
        For x = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0) Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaison(x) & vbCrLf
            Else
                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaison(x) & vbCrLf
            End If
        Next
        Conjugaison.Text = affiche
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Conjugaison.Text, vbLf)
            If x = 0 Then
                Exit Do
            End If
            ' Same offset rule as the present, widened to the seven-character endings.
            Conjugaison.Select(x - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim x As Integer
        Dim affiche As String
        ' Five-character endings again, so the colouring reuses the x - 6 offset; with radical
        ' "d", the first line reads "dirai".
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        affiche = ""
        For x = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0) Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaison(x) & vbCrLf
            Else
                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaison(x) & vbCrLf
            End If
        Next
        Conjugaison.Text = affiche
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Conjugaison.Text, vbLf)
            If x = 0 Then
                Exit Do
            End If
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim x As Integer
        Dim affiche As String
        ' Only three forms, written without pronouns. They keep the same dire/redire special case
        ' as the present.
        Dim terminaison() As String = {"is   ", "isons", If(infinitif.Text = "dire" Or infinitif.Text = "redire", "ites ", "isez ")}
        affiche = ""
        For x = 0 To 2
            affiche = affiche & radical.Text & terminaison(x) & vbCrLf
        Next
        Conjugaison.Text = affiche
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Conjugaison.Text, vbLf)
            If x = 0 Then
                Exit Do
            End If
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim x As Integer
        Dim affiche As String
        Dim radical1 As String
        ' The lines use radical.Text directly, so dire gives "dis", "dîmes" and "dirent".
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        radical1 = radical.Text.Substring(0, Len(radical.Text) - 1)
        affiche = ""
        For x = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0) Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaison(x) & vbCrLf
            Else
                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaison(x) & vbCrLf
            End If
        Next
        Conjugaison.Text = affiche
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Conjugaison.Text, vbLf)
            If x = 0 Then
                Exit Do
            End If
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary ends with a space, which separates it from the participle and is also
        ' included in the blue selection.
        Dim auxtemp() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim affiche As String
        Dim x As Integer
        Dim y As Integer
        Dim nb As Integer
        Dim i As Integer
        ' Starts with the elided "j'" in every case because each auxiliary used in these handlers
        ' begins with a vowel, so premiereL is not consulted.
        Dim proonom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        affiche = ""
        For x = 0 To 5
            affiche = affiche & proonom(x) & vbTab & auxtemp(x) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = affiche
        y = 1
        For i = 0 To 5
            ' Each search starts one character after the previous hit, so the six matches advance
            ' through the text in order. y - 1 turns the 1-based result into the 0-based start
            ' Select expects, and nb, for example 6 for "avons ", sets the length.
            y = InStr(y + 1, Conjugaison.Text, auxtemp(i))
            'Récupération du nombre de caractères de la variable "auxtemp(i)"
            nb = auxtemp(i).Length
            Conjugaison.Select(y - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Imperfect of avoir. The rest of the handler matches the passé composé one.
        Dim auxtemp() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim affiche As String
        Dim x As Integer
        Dim y As Integer
        Dim nb As Integer
        Dim i As Integer
        Dim proonom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        affiche = ""
        For x = 0 To 5
            affiche = affiche & proonom(x) & vbTab & auxtemp(x) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = affiche
        y = 1
        For i = 0 To 5
            y = InStr(y + 1, Conjugaison.Text, auxtemp(i))
            'Récupération du nombre de caractères de la variable "auxtemp(i)"
            nb = auxtemp(i).Length
            Conjugaison.Select(y - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé simple of avoir; with participle "dit", the first line reads "j' eus dit".
        Dim auxtemp() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim affiche As String
        Dim x As Integer
        Dim y As Integer
        Dim nb As Integer
        Dim i As Integer
        Dim proonom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        affiche = ""
        For x = 0 To 5
            affiche = affiche & proonom(x) & vbTab & auxtemp(x) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = affiche
        y = 1
        For i = 0 To 5
            y = InStr(y + 1, Conjugaison.Text, auxtemp(i))
            'Récupération du nombre de caractères de la variable "auxtemp(i)"
            nb = auxtemp(i).Length
            Conjugaison.Select(y - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future of avoir, giving the futur antérieur; "aura " is the only five-character form,
        ' and nb follows each length.
        Dim auxtemp() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim affiche As String
        Dim x As Integer
        Dim y As Integer
        Dim nb As Integer
        Dim i As Integer
        Dim proonom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        affiche = ""
        For x = 0 To 5
            affiche = affiche & proonom(x) & vbTab & auxtemp(x) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = affiche
        y = 1
        For i = 0 To 5
            y = InStr(y + 1, Conjugaison.Text, auxtemp(i))
            'Récupération du nombre de caractères de la variable "auxtemp(i)"
            nb = auxtemp(i).Length
            Conjugaison.Select(y - 1, nb)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The name is copied into Aconjuguer as well, so the Activated handler below rebuilds the
        ' same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping the last three characters strips "ire": "redire" (6 letters) gives Substring(0,
        ' 3) = "red" and the participle "redit". An infinitive shorter than three characters makes
        ' Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeDire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeats the selection handler's derivation but reads the verb from Aconjuguer. An empty
        ' value would make Substring throw.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' My.Forms returns the project's default instance, so repeated clicks show the same form
    ''' rather than new ones.
    ''' </summary>
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Ouverture du tableau du subjonctif / Conditionnel pour le verbe en cours de conjugaison
        My.Forms.TroisiemeDireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fermeture du verbe en cours et de son tableau de conjugaison associé s'il existe
        My.Forms.TroisiemeDireS.Close()
        ' This form closes after the subjunctive one. My.Forms creates a default instance if none
        ' exists, so the previous call runs even when that form was never opened.
        Me.Close()
    End Sub
End Class
