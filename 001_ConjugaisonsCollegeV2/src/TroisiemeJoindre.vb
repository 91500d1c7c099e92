''' <summary>
''' Conjugates a verb picked in the Verbes list, or passed in through
''' ModuleTroisiemeGroupe.Aconjuguer. It cuts the last four letters off the infinitive to get a
''' radical and appends fixed endings for each tense. The list handler and the Activated handler
''' both fill infinitif, radical, participe and the premiereL field, and every tense button reads
''' those values. Each simple-tense button writes one line per person into the Conjugaison box and
''' then colours each ending red by finding each line break. Each compound-tense button joins an
''' auxiliary to the participle and colours the auxiliary blue. The last two buttons open the
''' subjunctive form and close both forms.
''' </summary>
Public Class TroisiemeJoindre

    ''' <summary>
    ''' First character of the infinitive, set whenever a verb is loaded. The simple tenses compare
    ''' it with a, e, i, o, u and é to decide whether the first person takes the elided pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Six pronouns padded with tabs so the verb forms line up. A seventh entry at index 6 holds
    ''' the elided j', used only in place of index 0.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        ' Each ending is padded with spaces to five characters, so the colouring loop can select a
        ' fixed width before each line break. With radical joi from joindre, the first line reads
        ' joins.
        Dim terminaisons() As String = {"ns   ", "ns   ", "nt   ", "gnons", "gnez ", "gnent"}
        Dim Laconjugaison As String = ""
        Dim indice As Integer

        For indice = 0 To 5
            ' Only the first-person line can switch to pronom(6); every other index uses its own
            ' pronoun. An empty premiereL fails the test and keeps je.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then

                Laconjugaison = Laconjugaison & pronom(6) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""
            Else
                Laconjugaison = Laconjugaison & pronom(indice) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""
            End If
        Next


        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        'Mettre en couleur les terminaisons
        Do
            ' InStr is one-based, so a break found at place sits at zero-based index place - 1,
            ' and the five characters before it are the padded ending. For joindre, the first line
            ' (je, three tabs, joins, three spaces) is 14 characters long, the break is found at
            ' 15, and Select(9, 5) covers ns plus its padding. This assumes each line ends in a
            ' single LF inside Conjugaison.Text.
            place = InStr(place + 1, Conjugaison.Text, vbLf)
            ' Every line, including the last, ends with vbCrLf, so all six endings are coloured
            ' before InStr returns 0.
            If place = 0 Then Exit Do
            Conjugaison.Select(place - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        ' Every ending is padded to seven characters, the length of gnaient, which sets the
        ' offsets 8 and 7 used below.
        Dim terminaisons() As String = {"gnais  ", "gnais  ", "gnait  ", "gnions ", "gniez  ", "gnaient"}
        Dim Laconjugaison As String = ""
        Dim indice As Integer
        For indice = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Laconjugaison = Laconjugaison & pronom(6) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""
            Else
                Laconjugaison = Laconjugaison & pronom(indice) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""

            End If


        Next
        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        'Mettre en couleur les terminaisons
        Do
            place = InStr(place + 1, Conjugaison.Text, vbLf)
            If place = 0 Then Exit Do
            Conjugaison.Select(place - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Every ending is six characters, so the ending is selected 7 back from the break with
        ' width 6. For example, joi plus ndrai gives joindrai.
        Dim terminaisons() As String = {"ndrai ", "ndras ", "ndra  ", "ndrons", "ndrez ", "ndront"}
        Dim Laconjugaison As String = ""
        Dim indice As Integer

        For indice = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Laconjugaison = Laconjugaison & pronom(6) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""

            Else
                Laconjugaison = Laconjugaison & pronom(indice) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""

            End If
        Next
        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        'Mettre en couleur les terminaisons
        Do
            place = InStr(place + 1, Conjugaison.Text, vbLf)
            If place = 0 Then Exit Do
            Conjugaison.Select(place - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Only the tu, nous and vous forms, without pronouns, so each line is just the radical
        ' plus a five-character ending.
        Dim terminaisons() As String = {"ns   ", "gnons", "gnez "}
        Dim Laconjugaison As String = ""
        Dim indice As Integer

        For indice = 0 To 2
            Laconjugaison = Laconjugaison & radical.Text & terminaisons(indice) & vbCrLf & ""
        Next
        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        'Mettre en couleur les terminaisons
        Do
            place = InStr(place + 1, Conjugaison.Text, vbLf)
            If place = 0 Then Exit Do
            Conjugaison.Select(place - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        ' Every ending is seven characters, including gnîmes and gnîtes, which matches the offsets
        ' 8 and 7 used when colouring.
        Dim terminaisons() As String = {"gnis   ", "gnis   ", "gnit   ", "gnîmes ", "gnîtes ", "gnirent"}
        Dim PSRadical, Laconjugaison As String
        PSRadical = radical.Text.Substring(0, Len(radical.Text) - 1)
        Laconjugaison = ""
        Dim indice As Integer

        For indice = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And indice = 0 Then
                Laconjugaison = Laconjugaison & pronom(6) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""

            Else
                Laconjugaison = Laconjugaison & pronom(indice) & vbTab & radical.Text & terminaisons(indice) & vbCrLf & ""
            End If
        Next
        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        'Mettre en couleur les terminaisons
        Do
            place = InStr(place + 1, Conjugaison.Text, vbLf)
            If place = 0 Then Exit Do
            Conjugaison.Select(place - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub


    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Present of avoir. Each entry keeps its trailing space, so the blue span includes that
        ' space.
        Dim Auxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field and starts with j' for every verb, because every
        ' auxiliary here begins with a vowel; with only six entries there is no elision test.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Laconjugaison As String = ""
        Dim indice As Integer
        For indice = 0 To 5
            Laconjugaison = Laconjugaison & pronom(indice) & vbTab & Auxiliaire(indice) & participe.Text & vbCrLf & ""
        Next

        Conjugaison.Text = Laconjugaison
        Dim place As Integer = 1
        Dim longueur As Integer

        'Mettre en couleur les morceaux de l'auxiliaire selon les pronoms
        For indice = 0 To 5
            ' Each search resumes one past the previous match, so identical forms met in order
            ' land on successive lines. This relies on no auxiliary text appearing between two
            ' matches. place - 1 turns the one-based InStr result into the zero-based start that
            ' Select expects.
            place = InStr(place + 1, Conjugaison.Text, Auxiliaire(indice))
            longueur = Auxiliaire(indice).Length
            Conjugaison.Select(place - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub


    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        ' avais occurs twice; the second search starts after the first match, so it lands on the
        ' tu line.
        Dim Auxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Laconjugaison As String = ""
        Dim indice As Integer
        Dim place As Integer = 1
        Dim longueur As Integer

        For indice = 0 To 5
            Laconjugaison = Laconjugaison & pronom(indice) & vbTab & Auxiliaire(indice) & participe.Text & vbCrLf & ""
        Next
        Conjugaison.Text = Laconjugaison

        'Mettre en couleur les morceaux de l'auxiliaire selon les pronoms
        For indice = 0 To 5
            place = InStr(place + 1, Conjugaison.Text, Auxiliaire(indice))
            longueur = Auxiliaire(indice).Length
            Conjugaison.Select(place - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        ' The first and second persons share eus; the second is found after the first match, as in
        ' the other compound tenses.
        Dim Auxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Laconjugaison As String = ""
        Dim indice As Integer
        Dim place As Integer = 1
        Dim longueur As Integer

        For indice = 0 To 5
            Laconjugaison = Laconjugaison & pronom(indice) & vbTab & Auxiliaire(indice) & participe.Text & vbCrLf & ""
        Next
        Conjugaison.Text = Laconjugaison
        'Mettre en couleur les morceaux de l'auxiliaire selon les pronoms
        For indice = 0 To 5
            place = InStr(place + 1, Conjugaison.Text, Auxiliaire(indice))
            longueur = Auxiliaire(indice).Length
            Conjugaison.Select(place - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

     
        ' The future of avoir follows the same layout and blue colouring as the other compound
        ' tenses.
        Dim Auxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Laconjugaison As String = ""
        Dim indice As Integer

        For indice = 0 To 5
            Laconjugaison = Laconjugaison & pronom(indice) & vbTab & Auxiliaire(indice) & participe.Text & vbCrLf & ""
        Next
        Conjugaison.Text = Laconjugaison

        'Mettre en couleur les morceaux de l'auxiliaire selon les pronoms
        Dim place As Integer = 1
        Dim longueur As Integer

        For indice = 0 To 5
            place = InStr(place + 1, Conjugaison.Text, Auxiliaire(indice))
            longueur = Auxiliaire(indice).Length
            Conjugaison.Select(place - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next



    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        ' The selected item becomes the infinitive and is also stored in
        ' ModuleTroisiemeGroupe.Aconjuguer, which the Activated handler reads back.
        infinitif.Text = Verbes.SelectedItem.ToString

        'Ligne inserer le 09/07/2013
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text

        'Le radical du verbe est utilise par toutes les procedures
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' The radical drops the last four letters (joindre gives joi), so the participle is joint.
        ' Substring throws if the infinitive has fewer than four characters.
        participe.Text = radical.Text & "nt"
        ' The elision test in the tense handlers compares only this single character.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active, reloading the verb from
    ''' ModuleTroisiemeGroupe.Aconjuguer and recomputing the same fields as the list handler. The
    ''' tense buttons therefore see a verb even when none was picked in the list.
    ''' </summary>
    Private Sub TroisiemeJoindre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Ligne inserer le 09/07/2013
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        'Le radical du verbe est utilise par toutes les procedures
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Opens the subjunctive form through its default instance; this form stays open.
    ''' </summary>
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        'Ligne inserer le 09/07/2013
        TroisiemeJoindreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Ligne inserer le 09/07/2013
        TroisiemeJoindreS.Close()
        ' The subjunctive form is closed first so that it is not left open once this form closes.
        Me.Close()
    End Sub

End Class
