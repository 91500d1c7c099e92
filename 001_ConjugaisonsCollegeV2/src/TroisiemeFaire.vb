' Builds and displays conjugation tables for verbs ending in "aire" by gluing a radical to fixed
' ending lists, one button per tense, then colours the endings red or the auxiliaries blue inside
' the Conjugaison rich text box. Selecting a verb or activating the form first fills infinitif,
' radical, participe and premiereL, and every tense handler reads those, so one of them must run
' before any tense button. The elided "j'" is chosen only from premiereL.
Imports System.Drawing.Color
Public Class TroisiemeFaire
    Dim premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the verb columns line up; index 6 is the elided "j'", used in place
    ''' of index 0 when the infinitive starts with a lowercase vowel or "é".
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Each ending is padded with spaces to 6 characters so the colouring loop below can use
        ' one fixed offset from the line break.
        Dim terminaisons() As String = {"ais   ", "ais   ", "ait   ", "aisons", "aites ", "ont   "}
        Dim x As Integer
        Dim affiche As String = ""
        Do Until x >= 6
            ' Only the first person singular elides, so the test also requires x = 0; an uppercase
            ' first letter or "h" never elides.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0 Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaisons(x) & vbNewLine
            Else

                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaisons(x) & vbNewLine

            End If

            x = x + 1
        Loop
        Conjugaison.Text = affiche

        '////////////////////////
        Dim trouve As Integer = 1

        Do Until trouve = 0
            ' InStr is 1-based and the rich text box keeps each line break as a single LF, so the
            ' ending occupies the 6 characters just before it. Example with radical "f": "je " + 2
            ' tabs + tab + "f" + "ais   " is 13 characters, the LF is at 14, and Select(7, 6)
            ' takes 0-based positions 7 to 12, which is "ais   ".
            trouve = InStr(trouve + 1, Conjugaison.Text, vbLf)
            ' Stops after the last line, whose trailing line break is the last LF found.
            If trouve = 0 Then Exit Do

            Conjugaison.Select(trouve - 7, 6)
            Conjugaison.SelectionColor = Red


        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Endings padded to 8 characters, so the selection below starts 9 before the LF and takes
        ' 8.
        Dim terminaisons() As String = {"aisais  ", "aisais  ", "aisait  ", "aisions ", "aisiez  ", "aisaient"}
        Dim x As Integer
        Dim affiche As String = ""
        Do Until x >= 6
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0 Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaisons(x) & vbNewLine
            Else

                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaisons(x) & vbNewLine

            End If
            x = x + 1
        Loop
        Conjugaison.Text = affiche
        '////////////////////////
        Dim trouve As Integer = 1

        Do Until trouve = 0
            trouve = InStr(trouve + 1, Conjugaison.Text, vbLf)
            If trouve = 0 Then Exit Do

            Conjugaison.Select(trouve - 9, 8)
            Conjugaison.SelectionColor = Red


        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Endings padded to 5 characters, which gives the offsets 6 and 5 used below.
        Dim terminaisons() As String = {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        Dim x As Integer
        Dim affiche As String = ""
        Do Until x >= 6
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0 Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaisons(x) & vbNewLine
            Else

                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaisons(x) & vbNewLine

            End If
            x = x + 1
        Loop
        Conjugaison.Text = affiche
        '////////////////////////
        Dim trouve As Integer = 1

        Do Until trouve = 0
            trouve = InStr(trouve + 1, Conjugaison.Text, vbLf)
            If trouve = 0 Then Exit Do

            Conjugaison.Select(trouve - 6, 5)
            Conjugaison.SelectionColor = Red


        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Three imperative persons with no pronoun; endings are padded to 6 characters like the
        ' present, so the same offsets apply.
        Dim terminaisons() As String = {"ais   ", "aisons", "aites "}
        Dim x As Integer
        Dim affiche As String = ""
        Do Until x >= 3
            affiche = affiche & radical.Text & terminaisons(x) & vbNewLine
            x = x + 1
        Loop
        Conjugaison.Text = affiche
        '////////////////////////
        Dim trouve As Integer = 1

        Do Until trouve = 0
            trouve = InStr(trouve + 1, Conjugaison.Text, vbLf)
            If trouve = 0 Then Exit Do

            Conjugaison.Select(trouve - 7, 6)
            Conjugaison.SelectionColor = Red


        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Endings padded to 5 characters, matching the offsets 6 and 5 in the colouring loop.
        Dim terminaisons() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim radicalCourt As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim x As Integer
        Dim affiche As String = ""
        Do Until x >= 6
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And x = 0 Then
                affiche = affiche & pronom(6) & vbTab & radical.Text & terminaisons(x) & vbNewLine
            Else

                affiche = affiche & pronom(x) & vbTab & radical.Text & terminaisons(x) & vbNewLine

            End If

            x = x + 1
        Loop
        Conjugaison.Text = affiche
        '////////////////////////
        Dim trouve As Integer = 1

        Do Until trouve = 0
            trouve = InStr(trouve + 1, Conjugaison.Text, vbLf)
            If trouve = 0 Then Exit Do

            Conjugaison.Select(trouve - 6, 5)
            Conjugaison.SelectionColor = Red


        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim auxen() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The auxiliary forms of avoir here all start with a vowel, so the first person is always
        ' "j'" and premiereL is not consulted.
        Dim auxes() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim x As Integer
        Dim y As Integer
        Dim compteur As Integer
        Dim taille As Integer
        Dim affiche As String = ""
        Do Until x >= 6

            ' The compound tenses show pronoun, auxiliary and the participe built when the verb
            ' was loaded.
            affiche = affiche & auxes(x) & vbTab & auxen(x) & participe.Text & vbNewLine
            x = x + 1
        Loop

        Conjugaison.Text = affiche
        '////////////////////////
        y = 1

        Do Until compteur = 6

            ' Searches for each auxiliary in person order, starting just after the previous match,
            ' so each find lands on the next line rather than on an earlier occurrence; y - 1
            ' turns the 1-based InStr position into the 0-based Select start.
            y = InStr(y + 1, Conjugaison.Text, auxen(compteur))
            ' The trailing space stored in each auxiliary is coloured too.
            taille = auxen(compteur).Length
            Conjugaison.Select(y - 1, taille)
            Conjugaison.SelectionColor = Blue
            compteur = compteur + 1
        Loop
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same scheme as the passé composé, with the imperfect of avoir as auxiliary.
        Dim auxen() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim auxes() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim x As Integer
        Dim y As Integer
        Dim compteur As Integer
        Dim taille As Integer
        Dim affiche As String = ""
        Do Until x >= 6

            affiche = affiche & auxes(x) & vbTab & auxen(x) & participe.Text & vbNewLine
            x = x + 1
        Loop

        Conjugaison.Text = affiche
        '////////////////////////
        y = 1

        Do Until compteur = 6

            y = InStr(y + 1, Conjugaison.Text, auxen(compteur))
            taille = auxen(compteur).Length
            Conjugaison.Select(y - 1, taille)
            Conjugaison.SelectionColor = Blue
            compteur = compteur + 1
        Loop
    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Same scheme with the passé simple of avoir as auxiliary.
        Dim auxen() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim auxes() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim x As Integer
        Dim y As Integer
        Dim compteur As Integer
        Dim taille As Integer
        Dim affiche As String = ""
        Do Until x >= 6

            affiche = affiche & auxes(x) & vbTab & auxen(x) & participe.Text & vbNewLine
            x = x + 1
        Loop

        Conjugaison.Text = affiche
        '////////////////////////
        y = 1

        Do Until compteur = 6

            y = InStr(y + 1, Conjugaison.Text, auxen(compteur))
            taille = auxen(compteur).Length
            Conjugaison.Select(y - 1, taille)
            Conjugaison.SelectionColor = Blue
            compteur = compteur + 1
        Loop
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Same scheme with the future of avoir as auxiliary.
        Dim auxen() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim auxes() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim x As Integer
        Dim y As Integer
        Dim compteur As Integer
        Dim taille As Integer
        Dim affiche As String = ""
        Do Until x >= 6

            affiche = affiche & auxes(x) & vbTab & auxen(x) & participe.Text & vbNewLine
            x = x + 1
        Loop

        Conjugaison.Text = affiche
        '////////////////////////
        y = 1

        Do Until compteur = 6

            y = InStr(y + 1, Conjugaison.Text, auxen(compteur))
            taille = auxen(compteur).Length
            Conjugaison.Select(y - 1, taille)
            Conjugaison.SelectionColor = Blue
            compteur = compteur + 1
        Loop
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        '//////////////////////////ceci concerne les verbes
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the chosen infinitive in Aconjuguer so the Activated handler restores this same
        ' verb when the form regains focus.
        Aconjuguer = infinitif.Text
        ' Drops the last four characters, "aire", so "faire" gives "f" and "défaire" gives "déf";
        ' the infinitive must be at least four characters long or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The participle is the radical plus "ait", e.g. "f" gives "fait".
        participe.Text = radical.Text & "ait"
        ' First character of the infinitive, compared against lowercase vowels and "é" to decide
        ' on "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeFaire_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Rebuilds infinitif, radical, participe and premiereL from Aconjuguer on each activation,
        ' with the same derivation as the list handler, so the tense buttons work before any list
        ' selection.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "ait"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form through its default instance; that form is closed again by
        ' Button1.
        TRoisiemeFaireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form before this one so it does not stay open on its own.
        TRoisiemeFaireS.Close()
        Me.Close()
    End Sub

End Class
