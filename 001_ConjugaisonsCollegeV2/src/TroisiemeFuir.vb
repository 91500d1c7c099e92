''' <summary>
''' Displays conjugation tables for -ir verbs conjugated like fuir in a rich text box, with one
''' button per tense. The Activated handler must run first: it derives the radical, the past
''' participle and the first letter from the global Aconjuguer, and every tense handler reads those
''' values. The simple tenses add padded endings to the radical and then color the ending on each
''' line red by counting back from each line feed. The compound tenses pair a form of avoir with the
''' participle and color each auxiliary blue. The subjunctive is on a separate form that this one
''' opens and closes.
''' </summary>
Public Class TroisiemeFuir
    ''' <summary>
    ''' First character of the infinitive, set in the Activated handler; when it is a lowercase
    ''' vowel or é, the first-person row uses the elided pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Pronouns are padded with tabs so the verb column lines up; indexes 0 to 5 are the six
    ''' persons in order, and index 6 is the elided first person used in place of index 0.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim compteur As Integer
        ' Each ending is padded with spaces to four characters so the highlight loop can select a
        ' fixed width; with radical fu, nous gives fu + yons = fuyons.
        Dim terminaison() As String = {"is  ", "is  ", "it  ", "yons", "yez ", "ient"}
        Dim texte As String = ""
        compteur = 0
        Do
            ' Elision applies only to the first row (compteur = 0) and only for lowercase a, e, i,
            ' o, u or é; an uppercase initial or an h keeps je.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            Else
                texte = texte & pronom(compteur) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            End If
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        ' Starting at 1 makes the first search begin at character 2; each later search starts just
        ' past the previous line feed.
        compteur = 1

        Do Until compteur = 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            ' InStr returns 0 when no line feed remains, which ends the loop after the last row.
            If compteur = 0 Then Exit Do
            ' The arithmetic assumes each line break counts as one character in the box text: a
            ' line feed at 1-based position p is 0-based index p - 1, so the four padded ending
            ' characters occupy indexes p - 5 to p - 2.
            Conjugaison.Select(compteur - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub


    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim compteur As Integer
        ' Endings are padded to six characters (yaient is the longest) to match the Select(p - 7,
        ' 6) below.
        Dim terminaison() As String = {"yais  ", "yais  ", "yait  ", "yions ", "yiez  ", "yaient"}
        Dim texte As String = ""
        compteur = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            Else
                texte = texte & pronom(compteur) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            End If
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        compteur = 1

        Do Until compteur = 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim compteur As Integer
        ' The endings include the i of the infinitive because the radical drops it, so fu + irai
        ' gives fuirai; they are padded to five characters for Select(p - 6, 5).
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim texte As String = ""
        compteur = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            Else
                texte = texte & pronom(compteur) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            End If
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        compteur = 1

        Do Until compteur = 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim compteur As Integer
        ' Only three persons (tu, nous, vous) and no pronoun column, so each line is just radical
        ' plus ending; highlighting uses the same four-character width as the present.
        Dim terminaison() As String = {"is  ", "yons", "yez "}
        Dim texte As String = ""
        compteur = 0
        Do
            texte = texte & radical.Text & terminaison(compteur) & vbCrLf
            compteur = compteur + 1
        Loop Until compteur > 2

        Conjugaison.Text = texte
        compteur = 1

        Do Until compteur = 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim compteur As Integer
        ' Five-character endings, matching Select(p - 6, 5); the singular forms equal the present
        ' ones, as in fu + is = fuis.
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim radicalS As String
        radicalS = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim texte As String = ""
        compteur = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            Else
                texte = texte & pronom(compteur) & vbTab & radical.Text & terminaison(compteur) & vbCrLf
            End If
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        compteur = 1

        Do Until compteur = 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit Do
            Conjugaison.Select(compteur - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local list shadows the field: the first person is always elided because every
        ' auxiliary here starts with a vowel, and it has no seventh entry.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim compteur, position, longueur As Integer
        Dim texte As String = ""
        compteur = 0
        Do
            texte = texte & pronom(compteur) & vbTab & avoir(compteur) & participe.Text & vbCrLf
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        position = 1
        compteur = 0
        Do
            ' Each auxiliary is searched from just after the previous match, so the search walks
            ' down the rows in order, and the Binary compare is case-sensitive; the trailing space
            ' keeps "a " from matching the a at the start of as or avons.
            position = InStr(position + 1, Conjugaison.Text, avoir(compteur), CompareMethod.Binary)
            longueur = avoir(compteur).Length
            ' InStr is 1-based and Select is 0-based, hence position - 1; the selected length
            ' includes the trailing space.
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop Until compteur > 5

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Imperfect of avoir, built and highlighted in blue exactly as in the passé composé.
        Dim avoir() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim compteur, position, longueur As Integer
        Dim texte As String = ""
        compteur = 0
        Do
            texte = texte & pronom(compteur) & vbTab & avoir(compteur) & participe.Text & vbCrLf
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        position = 1
        compteur = 0
        Do
            position = InStr(position + 1, Conjugaison.Text, avoir(compteur), CompareMethod.Binary)
            longueur = avoir(compteur).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop Until compteur > 5

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé simple of avoir as the auxiliary; same build and highlight passes.
        Dim avoir() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim compteur, position, longueur As Integer
        Dim texte As String = ""
        compteur = 0
        Do
            texte = texte & pronom(compteur) & vbTab & avoir(compteur) & participe.Text & vbCrLf
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        position = 1
        compteur = 0
        Do
            position = InStr(position + 1, Conjugaison.Text, avoir(compteur), CompareMethod.Binary)
            longueur = avoir(compteur).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop Until compteur > 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future of avoir as the auxiliary; same build and highlight passes.
        Dim avoir() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim compteur, position, longueur As Integer
        Dim texte As String = ""
        compteur = 0
        Do
            texte = texte & pronom(compteur) & vbTab & avoir(compteur) & participe.Text & vbCrLf
            compteur = compteur + 1
        Loop Until compteur > 5

        Conjugaison.Text = texte
        position = 1
        compteur = 0
        Do
            position = InStr(position + 1, Conjugaison.Text, avoir(compteur), CompareMethod.Binary)
            longueur = avoir(compteur).Length
            Conjugaison.Select(position - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop Until compteur > 5
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the derived fields follow any change to Aconjuguer before a
    ''' tense button is clicked.
    ''' </summary>
    Private Sub TroisiemeFuir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = Aconjuguer
        ' Drops the last two characters: fuir gives radical fu, participle fui and premiereL f; an
        ' infinitive shorter than two characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form; Button1 closes it together with this form.
        TroisiemeFuirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form before this one, so neither stays open.
        TroisiemeFuirS.Close()
        Me.Close()
    End Sub
End Class
