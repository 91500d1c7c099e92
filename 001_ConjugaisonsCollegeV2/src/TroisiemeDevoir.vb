Imports ConjugaisonsCollegeV2.ModuleTroisiemeGroupe
Public Class TroisiemeDevoir
    Private premiereL As String ' lettre pour savoir si l'infinitif du verbe commence par une voyelle
    ''' <summary>
    ''' Entries 0 to 5 follow the six persons, and entry 6 is the elided first person. The tabs line
    ''' up the verb column.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'radical devoir sans le "d"
        'finales du present (pas identiques pour tous les verbes)
        Dim terminaisonsP() As String = {"ois   ", "ois   ", "oit   ", "evons ", "evez  ", "oivent"}
        Dim radicalC As String = "" 'radical conjugué
        Dim i As Integer
        For i = 0 To 5
            ' Only the first person can take the elided pronom(6) "j'", and only when the
            ' infinitive starts with a vowel or é. The other rows always use pronom(i).
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                radicalC = radicalC & pronom(6) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on remplace le pronom "je" par "j'"
            Else
                radicalC = radicalC & pronom(i) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on conjugue à la premiere personne du singulier seulement si le premier lettre de l'infinitif est autre qu'une voyelle ou un accent aigu
            End If
        Next i
        Conjugaison.Text = radicalC
        'colorie en rouge pour reperer la fin du verbe
        i = 1
        While i <> 0
            ' The search starts one past the previous LF. After the last line InStr returns 0,
            ' which ends the loop.
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' The box keeps each line break as a single LF, so i - 1 is the 0-based index of the
            ' break. The 6 characters before it are the padded ending, e.g. "ois   " on the "je"
            ' line, and the radical stays black.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'radical devoir sans le "d"
        'finales de l'imparfait (pas identiques pour tous les verbes)
        Dim terminaisonsP() As String = {"evais  ", "evais  ", "evait  ", "evions ", "eviez  ", "evaient"}
        Dim radicalC As String = "" 'radical conjugué
        Dim i As Integer
        For i = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                radicalC = radicalC & pronom(6) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on remplace le pronom "je" par "j'"
            Else
                radicalC = radicalC & pronom(i) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on conjugue à la premiere personne du singulier seulement si le premier lettre de l'infinitif est autre qu'une voyelle ou un accent aigu
            End If
        Next i
        Conjugaison.Text = radicalC
        'colorie en rouge pour reperer la fin du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' Imparfait endings are padded to 7 characters, so the selection is one wider and
            ' starts one further back.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        'radical devoir sans le "d"
        'finales du futur (pas identiques pour tous les verbes)
        Dim terminaisonsP() As String = {"evrai ", "evras ", "evra  ", "evrons", "evrez ", "evront"}
        Dim radicalC As String = "" 'radical conjugué
        Dim i As Integer
        For i = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                radicalC = radicalC & pronom(6) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on remplace le pronom "je" par "j'"
            Else
                radicalC = radicalC & pronom(i) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on conjugue à la premiere personne du singulier seulement si le premier lettre de l'infinitif est autre qu'une voyelle ou un accent aigu
            End If
        Next i
        Conjugaison.Text = radicalC
        'colorie en rouge pour reperer la fin du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' Every futur ending is padded to 6 characters, the same width as the present.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        'radical devoir sans le "d"
        'finales de l'imperatif (pas identiques pour tous les verbes)
        Dim terminaisonsI() As String = {"ois  ", "evons", "evez "}
        Dim radicalC As String = "" 'radical conjugué
        Dim i As Integer

        For i = 0 To 2
            radicalC = radicalC & radical.Text & terminaisonsI(i) & vbNewLine
        Next i
        Conjugaison.Text = radicalC
        'colorie en rouge pour reperer la fin du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' Imperative lines have no pronoun and their endings are padded to 5, so only those 5
            ' characters are coloured.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        'finales du passe simple (pas identiques pour tous les verbes)
        Dim terminaisonsP() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim radicalS As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim radicalC As String = "" 'radical conjugué
        Dim i As Integer
        For i = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0) Then
                radicalC = radicalC & pronom(6) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on remplace le pronom "je" par "j'"
            Else
                radicalC = radicalC & pronom(i) & vbTab & radical.Text & terminaisonsP(i) & vbNewLine ' on conjugue à la premiere personne du singulier seulement si le premier lettre de l'infinitif est autre qu'une voyelle ou un accent aigu
            End If
        Next i
        Conjugaison.Text = radicalC
        'colorie en rouge pour reperer la fin du verbe
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then Exit While
            ' Passé simple endings are padded to 5 characters, which matches this selection.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        'finales du temps composes
        Dim terminairesons() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first person is always "j'" here because every auxiliary in these tenses starts with
        ' a vowel.
        Dim pronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim conjugue As String = ""
        Dim i As Integer
        For i = 0 To 5
            conjugue = conjugue & pronoms(i) & vbTab & terminairesons(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = conjugue
        ' Met en bleu les verbes
        Dim index As Integer
        Dim longueur As Integer
        index = 1
        For i = 0 To 5
            ' Each search starts just past the previous match, so the auxiliaries must stay in row
            ' order. The trailing space stops a short form such as "a " from matching the start of
            ' a longer word.
            index = InStr(index + 1, Conjugaison.Text, terminairesons(i), CompareMethod.Binary)
            longueur = terminairesons(i).Length
            ' InStr counts from 1 and Select from 0, hence index - 1.
            Conjugaison.Select(index - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        'finales du temps composes
        Dim terminairesons() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim conjugue As String = ""
        Dim i As Integer
        For i = 0 To 5
            conjugue = conjugue & pronoms(i) & vbTab & terminairesons(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = conjugue
        ' Met en bleu les verbes
        Dim index As Integer
        Dim longueur As Integer
        index = 1
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, terminairesons(i), CompareMethod.Binary)
            longueur = terminairesons(i).Length
            Conjugaison.Select(index - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        'finales du temps composes
        Dim terminairesons() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim conjugue As String = ""
        Dim i As Integer
        For i = 0 To 5
            conjugue = conjugue & pronoms(i) & vbTab & terminairesons(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = conjugue
        ' Met en bleu les verbes
        Dim index As Integer
        Dim longueur As Integer
        index = 1
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, terminairesons(i), CompareMethod.Binary)
            longueur = terminairesons(i).Length
            Conjugaison.Select(index - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        'finales du temps composes
        Dim terminairesons() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronoms() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim conjugue As String = ""
        Dim i As Integer
        For i = 0 To 5
            conjugue = conjugue & pronoms(i) & vbTab & terminairesons(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = conjugue
        ' Met en bleu les verbes
        Dim index As Integer
        Dim longueur As Integer
        index = 1
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, terminairesons(i), CompareMethod.Binary)
            longueur = terminairesons(i).Length
            Conjugaison.Select(index - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Kept in Aconjuguer so the Activated handler can put this verb back.
        Aconjuguer = infinitif.Text ' variable globale pour le verbe à conjuguer
        ' Drops the five letters "evoir", so every listed verb must end with them: "devoir" gives
        ' "d", "redevoir" gives "red".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' The participle is the radical plus "û": "dû", "redû".
        participe.Text = radical.Text & "û"
        ' The tense buttons use this letter to choose between "je" and "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the window gets focus again and rebuilds the labels from Aconjuguer, which
    ''' must hold an infinitive ending in "evoir".
    ''' </summary>
    Private Sub TroisiemeDevoir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Pour actualiser le verbe lorsque l'on selectionne pour la premiere fois un verbe
        ' une seconde fois dans le listbox. Laisser cette procedure avant la procedure Form1_Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & "û"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeDevoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive/conditional window too, so it does not stay open for a verb whose
        ' window is gone.
        TroisiemeDevoirS.Close()
        Me.Close()
    End Sub
End Class
