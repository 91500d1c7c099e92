''' <summary>
''' Builds conjugation tables for a verb picked from the list or passed in through
''' ModulePremierGroupe.AconjuguerG1, and shows them in the Conjugaison box with endings or
''' auxiliaries coloured. The selection and activation handlers work out the stem by dropping the
''' last two letters of the infinitive. They also build the participle as stem plus "é" and record
''' the first letter. The tense buttons read these values as those handlers last wrote them. Simple
''' tenses add fixed-width endings to the stem, several of which double the t, and colour the
''' endings red. Compound tenses put an auxiliary before the participle and colour the auxiliary
''' blue.
''' </summary>
Public Class PremierGroupeEter
    ''' <summary>
    ''' First letter of the infinitive, set by the selection and activation handlers; the tense
    ''' handlers test it to decide whether the first row takes "j'".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0-5 are the six persons in row order and index 6 is the elided "j'" form; the tabs
    ''' pad each pronoun so that the verb forms line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Each ending is padded with spaces to four characters so the colouring loop below can
        ' select a fixed width just before each line break; for "jeter", stem "jet" plus "te  "
        ' gives "jette".
        Dim terminaison() As String = {"te  ", "tes ", "te  ", "ons ", "ez  ", "tent"}
        Dim Stg As String = ""
        Dim i As Integer = 0
        Do
            ' Insérer "j'" avant un verbe à l'indicatif présent qui a été choisit par l'utilisateur et qui commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'VOYELLE
                Stg = Stg & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                Stg = Stg & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        'Application d'une police de couleur spécifique pour les terminaisons
        Dim ik As Integer = 1
        Do
            ' InStr is 1-based and returns the position of the next LF, or 0 when none is left,
            ' which ends the loop; starting at ik + 1 moves past the previous hit.
            ik = InStr(ik + 1, Conjugaison.Text, vbLf)
            If ik = 0 Then Exit Do
            ' For an LF at 1-based position p, the four characters before it begin at 0-based
            ' index p - 5, which is what Select expects. This only works if the stored text has a
            ' single LF for each line break, so that the padded ending sits right before it.
            Conjugaison.Select(ik - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Five-character endings, so the colouring below selects 5 characters starting at ik - 6.
        Dim terminaison() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim Stg As String = ""
        Dim i As Integer = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'VOYELLE
                Stg = Stg & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                Stg = Stg & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        Dim ik As Integer = 1
        Do
            ik = InStr(ik + 1, Conjugaison.Text, vbLf)
            If ik = 0 Then Exit Do
            Conjugaison.Select(ik - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Six-character endings that double the t, e.g. "jet" plus "terai " gives "jetterai"; the
        ' colouring selects 6 characters at ik - 7.
        Dim terminaison() As String = {"terai ", "teras ", "tera  ", "terons", "terez ", "teront"}
        Dim Stg As String = ""
        Dim i As Integer = 0
        Do
            ' Insérer "j'" avant un verbe au futur qui a été choisi par l'utilisateur et qui commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'VOYELLE
                Stg = Stg & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                Stg = Stg & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        Dim ik As Integer = 1
        Do
            ik = InStr(ik + 1, Conjugaison.Text, vbLf)
            If ik = 0 Then Exit Do
            Conjugaison.Select(ik - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Only the tu, nous and vous forms, with no pronouns; the three-character endings are
        ' coloured with Select(ik - 4, 3).
        Dim terminaison() As String = {"te ", "ons", "ez "}
        Dim Stg As String = ""
        Dim i As Integer = 0
        Do
            Stg = Stg & radical.Text & terminaison(i) & vbCrLf
            i = i + 1
        Loop Until i > 2
        Conjugaison.Text = Stg
        'Application d'une police de couleur spécifique pour les terminaisons
        Dim ik As Integer = 1
        Do
            ik = InStr(ik + 1, Conjugaison.Text, vbLf)
            If ik = 0 Then Exit Do
            Conjugaison.Select(ik - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Width 5, coloured the same way as the imparfait.
        Dim terminaison() As String = {"ai   ", "as   ", "a    ", "âmes ", "âtes ", "èrent"}
        Dim Stg As String = ""
        Dim i As Integer = 0
        Do
            ' Insérer "j'" avant un verbe au passé simple qui a été choisit par l'utilisateur et qui commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'VOYELLE
                Stg = Stg & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                Stg = Stg & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        Dim ik As Integer = 1
        Do
            ik = InStr(ik + 1, Conjugaison.Text, vbLf)
            If ik = 0 Then Exit Do
            Conjugaison.Select(ik - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' Each row here starts with an auxiliary that begins with a vowel, so the first pronoun is
        ' always "j'" and premiereL is not checked.
        Dim pronomL() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Stg As String = ""
        Dim i, longueur, ik As Integer
        Do
            ' The auxiliary comes before the participle, so it is not at the end of the line; the
            ' colouring loop finds it by searching for its text instead.
            Stg = Stg & pronomL(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        ik = 1 : i = 0
        Do
            ' Each search starts one character after the previous hit, so the six auxiliaries are
            ' found in row order; Select then uses the 0-based start ik - 1 and the auxiliary's
            ' full length, trailing space included.
            ik = InStr(ik + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(ik - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same layout as the passé composé, using the imperfect of avoir.
        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomL() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Stg As String = ""
        Dim i, longueur, ik As Integer
        Do
            Stg = Stg & pronomL(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        ik = 1 : i = 0
        Do
            ik = InStr(ik + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(ik - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Same layout, using the passé simple of avoir.
        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomL() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Stg As String = ""
        Dim i, longueur, ik As Integer
        Do
            Stg = Stg & pronomL(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        ik = 1 : i = 0
        Do
            ik = InStr(ik + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(ik - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Same layout, using the future of avoir.
        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomL() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Stg As String = ""
        Dim i, longueur, ik As Integer
        Do
            Stg = Stg & pronomL(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = Stg
        ik = 1 : i = 0
        Do
            ik = InStr(ik + 1, Conjugaison.Text, terminaison(i))
            longueur = terminaison(i).Length
            Conjugaison.Select(ik - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Spaces around the list item are trimmed before the stem is cut.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        '2 lignes suivantes insérées pour avoir l'autre forme
        ModulePremierGroupe.AconjuguerG1 = infinitif.Text
        ' Drops the last two letters, e.g. "jeter" gives "jet"; an infinitive shorter than two
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub PremierGroupeEter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form becomes active and rebuilds the stem, participle and first
        ' letter from the module field, so that field must hold at least two characters.
        infinitif.Text = ModulePremierGroupe.AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the default instance of the subjunctive form while this form stays open.
        My.Forms.PremierGroupeEterS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first so that both windows close together.
        My.Forms.PremierGroupeEterS.Close()
        Me.Close()
    End Sub
End Class
