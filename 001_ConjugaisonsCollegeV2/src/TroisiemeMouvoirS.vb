''' <summary>
''' Form for the mouvoir model in the subjunctive and conditional: each button rebuilds the text for
''' all six persons, then colours the ending in red or the auxiliary in blue.
''' </summary>
Public Class TroisiemeMouvoirS
    ''' <summary>
    ''' Set whenever the verb changes; the simple tenses test it to choose the elided first person.
    ''' </summary>
    Dim premiereL As String 'variable de 1 caractere prenant la premiere lettre du verbe à conjuguer
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(6), aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical
        ' Every ending is padded to seven characters so the colouring loop can select a fixed
        ' width before each line break; keep the padding if an ending changes.
        sujet(0) = "euve   "
        sujet(1) = "euves  "
        sujet(2) = "euve   "
        sujet(3) = "ouvions"
        sujet(4) = "ouviez "
        sujet(5) = "euvent "
        ' Tab counts differ so the verb forms line up in one column after subjects of different
        ' lengths.
        terminaison(0) = "que je " + vbTab + vbTab
        terminaison(1) = "que tu " + vbTab + vbTab
        terminaison(2) = "qu'il, elle, on "
        terminaison(3) = "que nous " + vbTab
        terminaison(4) = "que vous " + vbTab
        terminaison(5) = "qu'ils, elles " + vbTab
        terminaison(6) = "que j' " + vbTab + vbTab
        aecrire = ""
        Dim j As Integer
        For j = 0 To 5
            ' Only the first person elides: a stem starting with a vowel, including é, takes "que
            ' j'" from index 6, so émouvoir gives "que j' émeuve".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                aecrire = aecrire + terminaison(6) + vbTab + radical.Text + sujet(j) + vbCrLf
            Else
                aecrire = aecrire + terminaison(j) + vbTab + radical.Text + sujet(j) + vbCrLf
            End If
        Next
        Conjugaison.Text = aecrire
        ' Starting at 1 makes the first search begin at position 2; the loop ends when no line
        ' break is left.
        Dim texte As Integer = 1
        Do Until texte = 0
            texte = InStr(texte + 1, Conjugaison.Text, Chr(10))
            If texte = 0 Then Exit Do
            ' The RichTextBox keeps each line break as a single line feed, so the seven characters
            ' just before it are the padded ending; the offset of 8 and length of 7 depend on
            ' that.
            Conjugaison.Select(texte - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(6), aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical  
        sujet(0) = "usse   "
        sujet(1) = "usses  "
        sujet(2) = "ût     "
        sujet(3) = "ussions"
        sujet(4) = "ussiez "
        sujet(5) = "ussent "
        terminaison(0) = "que je " + vbTab + vbTab
        terminaison(1) = "que tu " + vbTab + vbTab
        terminaison(2) = "qu'il, elle, on "
        terminaison(3) = "que nous " + vbTab
        terminaison(4) = "que vous " + vbTab
        terminaison(5) = "qu'ils, elles " + vbTab
        terminaison(6) = "que j' " + vbTab + vbTab
        aecrire = ""
        Dim j As Integer
        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                aecrire = aecrire + terminaison(6) + vbTab + radical.Text + sujet(j) + vbCrLf
            Else
                aecrire = aecrire + terminaison(j) + vbTab + radical.Text + sujet(j) + vbCrLf
            End If
        Next
        Conjugaison.Text = aecrire
        Dim texte As Integer = 1
        Do Until texte = 0
            texte = InStr(texte + 1, Conjugaison.Text, Chr(10))
            If texte = 0 Then Exit Do
            Conjugaison.Select(texte - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical  
        Dim longueur, pp, j As Integer
        sujet(0) = "aie "
        sujet(1) = "aies "
        sujet(2) = "ait "
        sujet(3) = "ayons "
        sujet(4) = "ayez "
        sujet(5) = "aient "
        ' Every auxiliary here starts with a vowel, so the first person is always the elided form
        ' and no vowel test is needed.
        terminaison(0) = "que j' " + vbTab + vbTab
        terminaison(1) = "que tu " + vbTab + vbTab
        terminaison(2) = "qu'il, elle, on "
        terminaison(3) = "que nous " + vbTab
        terminaison(4) = "que vous " + vbTab
        terminaison(5) = "qu'ils, elles " + vbTab
        aecrire = ""
        For j = 0 To 5
            aecrire = aecrire + terminaison(j) + vbTab + sujet(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = aecrire
        pp = 1
        j = 0
        Do Until j > 5
            ' Each search starts after the previous hit, so the auxiliaries are found line by line
            ' in person order; the trailing space keeps "eusse " from matching inside "eusses".
            pp = InStr(pp + 1, Conjugaison.Text, sujet(j))
            longueur = sujet(j).Length
            Conjugaison.Select(pp - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical  
        Dim longueur, pp, j As Integer
        sujet(0) = "eusse "
        sujet(1) = "eusses "
        sujet(2) = "eût "
        sujet(3) = "eussions "
        sujet(4) = "eussiez "
        sujet(5) = "eussent "
        terminaison(0) = "que j' " + vbTab + vbTab
        terminaison(1) = "que tu " + vbTab + vbTab
        terminaison(2) = "qu'il, elle, on "
        terminaison(3) = "que nous " + vbTab
        terminaison(4) = "que vous " + vbTab
        terminaison(5) = "qu'ils, elles " + vbTab
        aecrire = ""
        For j = 0 To 5
            aecrire = aecrire + terminaison(j) + vbTab + sujet(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = aecrire
        pp = 1
        j = 0
        Do Until j > 5
            pp = InStr(pp + 1, Conjugaison.Text, sujet(j))
            longueur = sujet(j).Length
            Conjugaison.Select(pp - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop
    End Sub


    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(6), aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical
        ' These endings are padded to nine characters, which sets the offset and length used in
        ' the colouring loop below.
        sujet(0) = "ouvrais  "
        sujet(1) = "ouvrais  "
        sujet(2) = "ouvrait  "
        sujet(3) = "ouvrions "
        sujet(4) = "ouvriez  "
        sujet(5) = "ouvraient"
        terminaison(0) = "je " + vbTab + vbTab
        terminaison(1) = "tu " + vbTab + vbTab
        terminaison(2) = "il, elle, on "
        terminaison(3) = "nous " + vbTab
        terminaison(4) = "vous " + vbTab
        terminaison(5) = "ils, elles " + vbTab
        terminaison(6) = "j' " + vbTab + vbTab
        aecrire = ""
        Dim j As Integer
        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                aecrire = aecrire + terminaison(6) + vbTab + radical.Text + sujet(j) + vbCrLf
            Else
                aecrire = aecrire + terminaison(j) + vbTab + radical.Text + sujet(j) + vbCrLf
            End If
        Next
        Conjugaison.Text = aecrire
        Dim texte As Integer = 1
        Do Until texte = 0
            texte = InStr(texte + 1, Conjugaison.Text, Chr(10))
            If texte = 0 Then Exit Do
            Conjugaison.Select(texte - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical  
        Dim longueur, pp, j As Integer
        sujet(0) = "aurais "
        sujet(1) = "aurais "
        sujet(2) = "aurait "
        sujet(3) = "aurions "
        sujet(4) = "auriez "
        sujet(5) = "auraient "
        terminaison(0) = "j' " + vbTab + vbTab
        terminaison(1) = "tu " + vbTab + vbTab
        terminaison(2) = "il, elle, on "
        terminaison(3) = "nous " + vbTab
        terminaison(4) = "vous " + vbTab
        terminaison(5) = "ils, elles " + vbTab
        aecrire = ""
        For j = 0 To 5
            aecrire = aecrire + terminaison(j) + vbTab + sujet(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = aecrire
        pp = 1
        j = 0
        Do Until j > 5
            ' The search starts just past the previous match, so the repeated "aurais " for je and
            ' tu lands on its own line instead of finding the first one again.
            pp = InStr(pp + 1, Conjugaison.Text, sujet(j))
            longueur = sujet(j).Length
            Conjugaison.Select(pp - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim sujet(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim terminaison(5) As String 'déclaration d'un tableau avec les terminaisons à ajouter au radical
        Dim aecrire As String 'terminaison à conjuguer, contenant la chaine de caracteres à ajouter au radical  
        Dim longueur, pp, j As Integer
        sujet(0) = "eusse "
        sujet(1) = "eusses "
        sujet(2) = "eût "
        sujet(3) = "eussions "
        sujet(4) = "eussiez "
        sujet(5) = "eussent "
        terminaison(0) = "j' " + vbTab + vbTab
        terminaison(1) = "tu " + vbTab + vbTab
        terminaison(2) = "il, elle, on "
        terminaison(3) = "nous " + vbTab
        terminaison(4) = "vous " + vbTab
        terminaison(5) = "ils, elles " + vbTab
        aecrire = ""
        For j = 0 To 5
            aecrire = aecrire + terminaison(j) + vbTab + sujet(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = aecrire
        pp = 1
        j = 0
        Do Until j > 5
            pp = InStr(pp + 1, Conjugaison.Text, sujet(j))
            longueur = sujet(j).Length
            Conjugaison.Select(pp - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString ' on extrait chaque verbe enregistré dans ComboBox
        ' The Activated handler reads this value back, so the chosen verb survives the window
        ' being reactivated.
        Aconjuguer = infinitif.Text ' la variable globale reprend la valeur du verbe à conjuguer
        ' Removing the last six letters leaves the stem: "mouvoir" gives "m", "émouvoir" gives
        ' "ém", "promouvoir" gives "prom". An infinitive shorter than six letters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Microsoft.VisualBasic.Len(infinitif.Text) - 6) 'création du radical par suppression des 6 dernières lettres du verbe
        ' Only mouvoir keeps the circumflex: mû, but ému and promu.
        If infinitif.Text = "émouvoir" Or infinitif.Text = "promouvoir" Then
            participe.Text = radical.Text + "u"
        Else
            participe.Text = radical.Text + "û"
        End If
        premiereL = infinitif.Text.Substring(0, 1) 'la première lettre détermine si le verbe commence par une voyelle ou une consonne
    End Sub

    ''' <summary>
    ''' Rebuilds the labels from Aconjuguer each time the window is activated, using the same
    ''' six-letter rule as a new selection.
    ''' </summary>
    Private Sub TroisiemeMouvoirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer 'on restitue le verbe à son infinitif 
        radical.Text = infinitif.Text.Substring(0, Microsoft.VisualBasic.Len(infinitif.Text) - 6) 'création du radical par suppression des 6 dernières lettres du verbe
        If infinitif.Text = "émouvoir" Or infinitif.Text = "promouvoir" Then
            participe.Text = radical.Text + "u"
        Else
            participe.Text = radical.Text + "û"
        End If
        premiereL = infinitif.Text.Substring(0, 1) 'la première lettre détermine si le verbe commence par une voyelle ou une consonne
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        TroisiemeMouvoir.Close()
        Me.Close()
    End Sub

End Class
