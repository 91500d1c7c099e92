''' <summary>
''' Each tense button rebuilds the whole text of Conjugaison from the stem or participle labels,
''' then recolours the endings or auxiliaries.
''' </summary>
Public Class TroisiemeVaincreS
    ''' <summary>
    ''' First letter of the current infinitive, refreshed on each verb change and on each
    ''' activation. It decides whether the first row uses the elided "que j'".
    ''' </summary>
    Dim premiereL As String
    'Procédure (subjonctif) du présent proposant la conjugaion d'un verbe
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Conjugaison au présent
        Dim compteur As Integer
        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons

        Dim sujet(6) As String 'declaration d'un autre tableau pour les sujets

        Dim aspect As String

        ' Every ending is padded to exactly six characters, because the colouring loop selects a
        ' fixed six characters before each line break.
        terminaisons(0) = "que   "
        terminaisons(1) = "ques  "
        terminaisons(2) = "que   "
        terminaisons(3) = "quions"
        terminaisons(4) = "quiez "
        terminaisons(5) = "quent "

        sujet(0) = "que je " & vbTab & vbTab
        sujet(1) = "que tu " & vbTab & vbTab
        sujet(2) = "qu'il, elle, on "
        sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab
        sujet(5) = "qu'ils, elles " & vbTab
        sujet(6) = "que j' " & vbTab & vbTab 'qu'j'aime mais qui que j'mange  (consonne, voyelle)

        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                ' Only the first row can elide, so a verb starting with a vowel swaps sujet(6) in
                ' for sujet(0). The other rows never change.
                aspect = aspect & sujet(6) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            Else
                aspect = aspect & sujet(compteur) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            End If

        Next compteur

        ' on Affiche le texte contenu dans la variable aspect et formatté dans le controle conjugaison
        Conjugaison.Text = aspect

        ' Each line is built with vbCrLf, but the RichTextBox keeps a lone LF per line, so the
        ' ending is the six characters just before each LF. Example for "vaincre": "que je " plus
        ' three tabs and "vain" makes 14 characters, the LF is at position 21, and Select(14, 6)
        ' covers "que   ".
        Dim indice As Integer = 1
        While indice <> 0
            ' The search starts one past the previous LF. InStr returns 0 after the last line,
            ' which ends the loop.
            indice = InStr(indice + 1, Conjugaison.Text, vbLf)
            If indice = 0 Then Exit While
            Conjugaison.Select(indice - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    'Procédure retournant la conjugaison de l'imparfait du subjonctif d'un verbe
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Conjugaison à l'imparfait (du subj)
        Dim compteur As Integer
        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons

        Dim sujet(6) As String 'declaration d'un autre tableau pour les sujets

        Dim aspect As String

        ' Endings are padded to nine characters, the length of "quissions", to match Select(indice
        ' - 10, 9) below.
        terminaisons(0) = "quisse   "
        terminaisons(1) = "quisses  "
        terminaisons(2) = "quît     "
        terminaisons(3) = "quissions"
        terminaisons(4) = "quissiez "
        terminaisons(5) = "quissent "

        sujet(0) = "que je " & vbTab & vbTab
        sujet(1) = "que tu " & vbTab & vbTab
        sujet(2) = "qu'il, elle, on "
        sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab
        sujet(5) = "qu'ils, elles " & vbTab
        sujet(6) = "que j' " & vbTab & vbTab 'qu'j'aime mais qui que j'mange (consonne, voyelle)

        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                aspect = aspect & sujet(6) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            Else
                aspect = aspect & sujet(compteur) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            End If

        Next compteur

        ' on Affiche le texte contenu dans la variable aspect et formatté dans le controle conjugaison
        Conjugaison.Text = aspect

        Dim indice As Integer = 1
        While indice <> 0
            indice = InStr(indice + 1, Conjugaison.Text, vbLf)
            If indice = 0 Then Exit While
            Conjugaison.Select(indice - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    'Procédure retournant la conjugaison du passé d'un verbe
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click

        ' Conjugaison au passé du subj

        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons
        Dim sujet(5) As String 'declaration d'un autre tableau pour les sujets
        Dim aspect As String

        Dim compteur, longueur As Integer

        ' The trailing space stops "aie " from matching inside "aies " or "aient ", and it is
        ' coloured along with the auxiliary.
        terminaisons(0) = "aie "
        terminaisons(1) = "aies "
        terminaisons(2) = "ait "
        terminaisons(3) = "ayons "
        terminaisons(4) = "ayez "
        terminaisons(5) = "aient "

        ' The auxiliary always starts with a vowel, so the first row is always the elided "que j'"
        ' and no vowel test is needed.
        sujet(0) = "que j' " & vbTab & vbTab 'qu'j'aime, mais qui que j'mange
        sujet(1) = "que tu " & vbTab & vbTab
        sujet(2) = "qu'il, elle, on "
        sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab
        sujet(5) = "qu'ils, elles " & vbTab


        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur
            aspect = aspect & sujet(compteur) & vbTab & terminaisons(compteur) & participe.Text & vbCrLf
        Next compteur

        Conjugaison.Text = aspect

        longueur = 1
        Dim i As Integer

        For i = 0 To 5
            ' Each search starts just past the previous hit, so the auxiliaries must appear in
            ' array order, one per line, for each one to be coloured on its own row.
            longueur = InStr(longueur + 1, Conjugaison.Text, terminaisons(i))
            ' compteur is reused here as the length of the auxiliary to colour, trailing space
            ' included.
            compteur = terminaisons(i).Length
            Conjugaison.Select(longueur - 1, compteur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Conjugaison au plus-que-parfait du subj

        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons
        Dim sujet(5) As String 'declaration d'un autre tableau pour les sujets
        Dim aspect As String

        Dim compteur, longueur As Integer

        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "

        sujet(0) = "que j' " & vbTab & vbTab 'qu'j'aime, mais qui que j'mange
        sujet(1) = "que tu " & vbTab & vbTab
        sujet(2) = "qu'il, elle, on "
        sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab
        sujet(5) = "qu'ils, elles " & vbTab


        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur
            aspect = aspect & sujet(compteur) & vbTab & terminaisons(compteur) & participe.Text & vbCrLf
        Next compteur

        Conjugaison.Text = aspect

        longueur = 1
        Dim i As Integer

        For i = 0 To 5
            longueur = InStr(longueur + 1, Conjugaison.Text, terminaisons(i))
            compteur = terminaisons(i).Length
            Conjugaison.Select(longueur - 1, compteur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    'Procédure (conditionnel) du présent proposant la conjugaion d'un verbe
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Conjugaison au présent
        Dim compteur As Integer
        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons

        Dim sujet(6) As String 'declaration d'un autre tableau pour les sujets

        Dim aspect As String

        ' Endings are padded to seven characters, the length of "craient", to match Select(indice
        ' - 8, 7) below.
        terminaisons(0) = "crais  "
        terminaisons(1) = "crais  "
        terminaisons(2) = "crait  "
        terminaisons(3) = "crions "
        terminaisons(4) = "criez  "
        terminaisons(5) = "craient"

        sujet(0) = "je " & vbTab & vbTab
        sujet(1) = "tu " & vbTab & vbTab
        sujet(2) = "il, elle, on "
        sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab
        sujet(5) = "ils, elles " & vbTab
        sujet(6) = "j' " & vbTab & vbTab 'qu'j'aime mais qui que mange

        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                aspect = aspect & sujet(6) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            Else
                aspect = aspect & sujet(compteur) & vbTab & radical.Text & terminaisons(compteur) & vbCrLf
            End If

        Next compteur

        ' on Affiche le texte contenu dans la variable aspect et formatté dans le controle conjugaison
        Conjugaison.Text = aspect

        Dim indice As Integer = 1
        While indice <> 0
            indice = InStr(indice + 1, Conjugaison.Text, vbLf)
            If indice = 0 Then Exit While
            Conjugaison.Select(indice - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Conjugaison au passé 1 du conditionnel

        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons
        Dim sujet(5) As String 'declaration d'un autre tableau pour les sujets
        Dim aspect As String

        Dim compteur, longueur As Integer

        terminaisons(0) = "aurais "
        terminaisons(1) = "aurais "
        terminaisons(2) = "aurait "
        terminaisons(3) = "aurions "
        terminaisons(4) = "auriez "
        terminaisons(5) = "auraient "

        sujet(0) = "j' " & vbTab & vbTab ', mais qui j'mange
        sujet(1) = "tu " & vbTab & vbTab
        sujet(2) = "il, elle, on "
        sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab
        sujet(5) = "ils, elles " & vbTab


        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur
            aspect = aspect & sujet(compteur) & vbTab & terminaisons(compteur) & participe.Text & vbCrLf
        Next compteur

        Conjugaison.Text = aspect

        longueur = 1
        Dim i As Integer

        For i = 0 To 5
            ' terminaisons(0) and terminaisons(1) are both "aurais ". Starting past the first hit
            ' is what makes the second search land on the "tu" row.
            longueur = InStr(longueur + 1, Conjugaison.Text, terminaisons(i))
            compteur = terminaisons(i).Length
            Conjugaison.Select(longueur - 1, compteur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Conjugaison au passé 2 du conditionnel

        Dim terminaisons(5) As String 'déclaration d'un tableau des terminaisons
        Dim sujet(5) As String 'declaration d'un autre tableau pour les sujets
        Dim aspect As String

        Dim compteur, longueur As Integer

        terminaisons(0) = "eusse "
        terminaisons(1) = "eusses "
        terminaisons(2) = "eût "
        terminaisons(3) = "eussions "
        terminaisons(4) = "eussiez "
        terminaisons(5) = "eussent "

        sujet(0) = "j' " & vbTab & vbTab ', mais qui j'mange
        sujet(1) = "tu " & vbTab & vbTab
        sujet(2) = "il, elle, on "
        sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab
        sujet(5) = "ils, elles " & vbTab


        aspect = ""  ' création d'une variable 'aspect' initialisée à ""
        For compteur = 0 To 5 Step 1
            ' boucle pour concaténer chaque élément du tableau terminaisons à radical de verbe
            ' le résultat est aspect, variable de type chaîne de caractères à retourner à l'utilisatur
            aspect = aspect & sujet(compteur) & vbTab & terminaisons(compteur) & participe.Text & vbCrLf
        Next compteur

        Conjugaison.Text = aspect

        longueur = 1
        Dim i As Integer

        For i = 0 To 5
            longueur = InStr(longueur + 1, Conjugaison.Text, terminaisons(i))
            compteur = terminaisons(i).Length
            Conjugaison.Select(longueur - 1, compteur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    'Procédure retournant l'infinitif, le radical, le participe passé d'un verbe
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Saving the choice in Aconjuguer matters because the Activated handler rewrites the
        ' labels from it each time the form regains focus. Without it, the previous verb would
        ' come back.
        Aconjuguer = infinitif.Text
        ' Dropping the last three letters ("cre") gives the stem. For example, "convaincre" gives
        ' "convain" and the participle "convaincu".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cu"

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeVaincreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on every activation, not only the first. Aconjuguer must already hold an
        ' infinitive of at least three letters, or the Substring below throws.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TroisiemeVaincre is closed as well as this form, so both screens of the verb close
        ' together.
        TroisiemeVaincre.Close()
        Me.Close()
    End Sub

End Class
