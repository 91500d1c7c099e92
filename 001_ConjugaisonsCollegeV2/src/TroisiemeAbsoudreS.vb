Public Class TroisiemeAbsoudreS

    ''' <summary>
    ''' Set by Verbes_SelectedIndexChanged and by Activated. It is compared with lower-case vowels
    ''' only.
    ''' </summary>
    Dim premiereL As String 'la premiere lettre du verbe 
#Region "Les temps composées du verbe absoudre"
    '-------------------Present du subjonctif-------------------------

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' annonce des variables
        Dim i As Integer
        Dim pronom(6), terminaison(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher

        '_________Les terminaisons du Present__________________
        terminaison(0) = "lve   "
        ' Every ending is padded to 6 characters. The red colouring takes a fixed 6 characters
        ' before each break, so a different length would cut the ending or spill into the stem.
        terminaison(1) = "lves  "
        terminaison(2) = "lve   "
        terminaison(3) = "lvions"
        terminaison(4) = "lviez "
        terminaison(5) = "lvent "
        '__________________les Pronoms_______________________________
        pronom(0) = "que je " & Chr(9) & Chr(9)
        pronom(1) = "que tu " & Chr(9) & Chr(9)
        ' This pronoun is long enough to need no padding tab, while the shorter ones get one or
        ' two. That keeps the stems lined up in the same column.
        pronom(2) = "qu'il, elle, on "
        pronom(3) = "que nous " & Chr(9)
        pronom(4) = "que vous " & Chr(9)
        pronom(5) = "qu'ils, elles " & Chr(9)
        pronom(6) = "que j' " & Chr(9) & Chr(9)

#Disable Warning BC42016 ' Conversion de "Char" en "Integer".
        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            'et si la 1er lettre est un a , un e ,un i ,un o ou un u
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' Only the first person is elided ("que j'"), and only when the infinitive starts
                ' with a listed vowel.
                T3 = T3 + pronom(6) + Chr(9) + radical.Text + terminaison(i) + vbCrLf

            Else
                T3 = T3 + pronom(i) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            End If
#Enable Warning BC42016 ' Conversion de "Char" en "Integer".
        Next i

        ' Setting Text wipes earlier colours, so colouring has to happen after it.
        Conjugaison.Text = T3
        'Selection de la 1ére lignes
        Dim x As Integer = 1
        ' InStr returns 0 once no line feed remains, which ends the loop after the sixth line.
        Do Until x = 0
            x = InStr(x + 1, Conjugaison.Text, Chr(10))
            If x = 0 Then Exit Do
            ' The RichTextBox stores each line break as a single line feed, so the offsets come
            ' from Conjugaison.Text and not from T3. With x the 1-based position of that feed,
            ' Select(x - 7, 6) covers exactly the 6 characters before it, which is the padded
            ' ending.
            Conjugaison.Select(x - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '-------------------Passé du subjonctif-------------------------

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaison(5), pronom(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher
        Dim longueur, pos, i As Integer

        '_________Les terminaisons du Passé__________________
        terminaison(0) = "aie "
        terminaison(1) = "aies "
        terminaison(2) = "ait "
        terminaison(3) = "ayons "
        terminaison(4) = "ayez "
        terminaison(5) = "aient "
        '__________________les Pronoms_______________________________
        pronom(0) = "que j' " & Chr(9) & Chr(9)
        pronom(1) = "que tu " & Chr(9) & Chr(9)
        pronom(2) = "qu'il, elle, on "
        pronom(3) = "que nous " & Chr(9)
        pronom(4) = "que vous " & Chr(9)
        pronom(5) = "qu'ils, elles " & Chr(9)

        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            ' The auxiliary here always starts with a vowel, so pronom(0) is always the elided
            ' "que j'" and no first-letter test is needed.
            T3 = T3 + pronom(i) + Chr(9) + terminaison(i) & participe.Text & vbCrLf
        Next i

        Conjugaison.Text = T3

        'Selection de 's avoir' 
        pos = 1
        For i = 0 To 5
            ' Each search starts just past the previous match, so repeated auxiliaries such as
            ' "aurais " land on successive lines. pos - 1 turns InStr's 1-based position into
            ' Select's 0-based index.
            pos = InStr(pos + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(pos - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    '-------------------Plus que parfait du subjonctif-------------------------

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaison(5), pronom(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher
        Dim longueur, pos, i As Integer

        '_________Les terminaisons du Plus que parfait__________________
        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "
        '__________________les Pronoms_______________________________
        pronom(0) = "que j' " & Chr(9) & Chr(9)
        pronom(1) = "que tu " & Chr(9) & Chr(9)
        pronom(2) = "qu'il, elle, on "
        pronom(3) = "que nous " & Chr(9)
        pronom(4) = "que vous " & Chr(9)
        pronom(5) = "qu'ils, elles " & Chr(9)

        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            T3 = T3 + pronom(i) + Chr(9) + terminaison(i) & participe.Text & vbCrLf
        Next i

        Conjugaison.Text = T3

        'Selection de 's avoir' 
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(pos - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    'Le Conditionnel
    '-------------------Present du conditionnel-------------------------

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' annonce des variables
        Dim i As Integer
        Dim pronom(6), terminaison(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher

        '_________Les terminaisons duu conditionnel__________________
        terminaison(0) = "udrais  "
        ' Conditional endings are padded to 8 characters to match the Select(x - 9, 8) below.
        ' "udraient" already fills all 8.
        terminaison(1) = "udrais  "
        terminaison(2) = "udrait  "
        terminaison(3) = "udrions "
        terminaison(4) = "udriez  "
        terminaison(5) = "udraient"
        '__________________les Pronoms_______________________________
        pronom(0) = "je " & Chr(9) & Chr(9)
        pronom(1) = "tu " & Chr(9) & Chr(9)
        pronom(2) = "il, elle, on "
        pronom(3) = "nous " & Chr(9)
        pronom(4) = "vous " & Chr(9)
        pronom(5) = "ils, elles " & Chr(9)
        pronom(6) = "j' " & Chr(9) & Chr(9)

#Disable Warning BC42016 ' Conversion de "Char" en "Integer".
        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            'et si la 1er lettre est un a , un e ,un i ,un o ou un u
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                T3 = T3 + pronom(6) + Chr(9) + radical.Text + terminaison(i) + vbCrLf

            Else
                T3 = T3 + pronom(i) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            End If
#Enable Warning BC42016 ' Conversion de "Char" en "Integer".
        Next i

        Conjugaison.Text = T3
        'Selection de la 1ére lignes
        Dim x As Integer = 1
        Do Until x = 0
            x = InStr(x + 1, Conjugaison.Text, Chr(10))
            If x = 0 Then Exit Do
            ' Same rule as the present subjunctive, with an 8-character ending instead of 6.
            Conjugaison.Select(x - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    '-------------------Passe 1 du conditionnel-------------------------

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaison(5), pronom(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher
        Dim longueur, pos, i As Integer

        '_________Les terminaisons du Passe 1 du conditionnel__________________
        terminaison(0) = "aurais "
        terminaison(1) = "aurais "
        terminaison(2) = "aurait "
        terminaison(3) = "aurions "
        terminaison(4) = "auriez "
        terminaison(5) = "auraient "
        '__________________les Pronoms_______________________________
        pronom(0) = "j' " & Chr(9) & Chr(9)
        pronom(1) = "tu " & Chr(9) & Chr(9)
        pronom(2) = "il, elle, on "
        pronom(3) = "nous " & Chr(9)
        pronom(4) = "vous " & Chr(9)
        pronom(5) = "ils, elles " & Chr(9)

        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            ' "aurais" starts with a vowel, so pronom(0) is "j'" whatever the verb.
            T3 = T3 + pronom(i) + Chr(9) + terminaison(i) & participe.Text & vbCrLf
        Next i

        Conjugaison.Text = T3

        'Selection de 's avoir' 
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(pos - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    '-------------------Passe 2 du conditionnel-------------------------

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaison(5), pronom(5), T3 As String ' T3 sera la ligne entiere du verbe à afficher
        Dim longueur, pos, i As Integer

        '_________Les terminaisons du Passe 2 du conditionnel__________________
        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "
        '__________________les Pronoms_______________________________
        pronom(0) = "j' " & Chr(9) & Chr(9)
        pronom(1) = "tu " & Chr(9) & Chr(9)
        pronom(2) = "il, elle, on "
        pronom(3) = "nous " & Chr(9)
        pronom(4) = "vous " & Chr(9)
        pronom(5) = "ils, elles " & Chr(9)

        T3 = ""
        For i = 0 To 5 ' pour chaque personne
            T3 = T3 + pronom(i) + Chr(9) + terminaison(i) & participe.Text & vbCrLf
        Next i

        Conjugaison.Text = T3

        'Selection de 's avoir' 
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(pos - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub


#End Region
#Disable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.
#Disable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.
#Disable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString 'Afficher l'infinitif
        ' Activated refills the labels from Aconjuguer, so the choice is stored there. Otherwise
        ' the next activation would bring back the previous verb.
        Aconjuguer = infinitif.Text
        ' Dropping the last 4 characters leaves a stem that the endings complete. For example,
        ' "résoudre" gives "réso", then "réso" + "udrais" gives "résoudrais" and "réso" + "lve"
        ' gives "résolve". The infinitive needs at least 4 characters or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4) 'recuperer le radical
        ' Example: "dissoudre" gives the stem "disso" and the participle "dissous".
        participe.Text = radical.Text & "us" ' faire un participe passé
        premiereL = infinitif.Text.Substring(0, 1) 'la premiere lettre de linfinitif 
    End Sub
#Enable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.
#Enable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.
#Enable Warning BC42105 ' Le chemin de retour n'est pas tous les chemins de code.

    Private Sub TroisiemeAbsoudreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs every time the window is activated, not only when it first opens, and rebuilds
        ' stem, participle and first letter from Aconjuguer.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "us"
        premiereL = infinitif.Text.Substring(0, 1) 'la premiere lettre de linfinitif
    End Sub

  
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Conjugaison.Text = "N'existe pas pour ce verbe"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes TroisiemeAbsoudre as well as this window.
        TroisiemeAbsoudre.Close()
        Me.Close()
    End Sub
End Class
