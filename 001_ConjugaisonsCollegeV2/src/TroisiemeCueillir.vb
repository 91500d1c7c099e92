''' <summary>
''' Displays conjugation tables for the verb chosen in the Verbes list or passed in through
''' Aconjuguer. The selection and activation handlers derive the radical, the participle and the
''' first letter; each tense button then rebuilds the Conjugaison box from those values. Simple
''' tenses join pronoun, radical and a padded ending on each line, then color each ending red by
''' walking the line breaks. Compound tenses join pronoun, auxiliary and participle, then color each
''' auxiliary blue by searching for it in order. The tense buttons rely on radical, participe and
''' premiereL having been set by one of the two loading handlers first.
''' </summary>
Public Class TroisiemeCueillir

    ''' <summary>
    ''' Short pronouns are padded with tabs so the verb forms line up in one column; the long
    ''' third-person singular needs no tab. Index 6 is the elided form that replaces index 0 before
    ''' a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " + Chr(9) + Chr(9), "tu " + Chr(9) + Chr(9), "il, elle, on ", "nous " + Chr(9), "vous " + Chr(9), "ils, elles " + Chr(9), "j' " + Chr(9) + Chr(9)}
    ''' <summary>
    ''' First character of the infinitive, set by the loading handlers and tested by the simple
    ''' tenses to choose between je and j'.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Endings are padded with spaces to three characters so every line's ending has the same
        ' length, which the red highlight below relies on.
        Dim Terminaison() As String = {"e  ", "es ", "e  ", "ons", "ez ", "ent"}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            ' Only the first person singular elides, and only before the lowercase vowels listed:
            ' accueillir gives j' while cueillir keeps je.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ix = 0 Then
                Co = Co + pronom(6) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            Else
                Co = Co + pronom(ix) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            End If
        Next ix
        Conjugaison.Text = Co

        ' Reading Text back from the RichTextBox gives each line break as a single LF, so the
        ' padded ending sits in the three characters just before it. Searching from npos + 1 moves
        ' past each break already found, and InStr returns 0 after the last one, which ends the
        ' loop.
        Dim npos As Integer = 1
        Do While True
            npos = InStr(npos + 1, Conjugaison.Text, Chr(10))
            If npos = 0 Then
                Exit Do
            End If
            ' InStr is one-based, so an LF found at npos sits at zero-based index npos - 1 and the
            ' ending spans npos - 4 to npos - 2. With radical cueill, the first line is je plus
            ' three tabs, cueill, e and two spaces; the LF is found at 16, and Select(12, 3)
            ' covers the e and its two spaces.
            Conjugaison.Select(npos - 4, 3)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Padded to five characters to match Select(npos - 6, 5) below.
        Dim Terminaison() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ix = 0 Then
                Co = Co + pronom(6) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            Else
                Co = Co + pronom(ix) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            End If
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Do While True
            npos = InStr(npos + 1, Conjugaison.Text, Chr(10))
            If npos = 0 Then
                Exit Do
            End If
            Conjugaison.Select(npos - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' These endings carry the er added to the radical (cueill gives cueillerai) and are padded
        ' to five characters like the imparfait.
        Dim Terminaison() As String = {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ix = 0 Then
                Co = Co + pronom(6) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            Else
                Co = Co + pronom(ix) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            End If
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Do While True
            npos = InStr(npos + 1, Conjugaison.Text, Chr(10))
            If npos = 0 Then
                Exit Do
            End If
            Conjugaison.Select(npos - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Only the tu, nous and vous forms, with no pronoun, so each line holds just the radical
        ' and the ending.
        Dim Terminaison() As String = {"e  ", "ons", "ez "}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 2
            Co = Co + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Do While True
            npos = InStr(npos + 1, Conjugaison.Text, Chr(10))
            If npos = 0 Then
                Exit Do
            End If
            Conjugaison.Select(npos - 4, 3)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Passé simple endings are added to the full radical and padded to five characters for the
        ' highlight.
        Dim Terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim r As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ix = 0 Then
                Co = Co + pronom(6) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            Else
                Co = Co + pronom(ix) + Chr(9) + radical.Text + Terminaison(ix) + Chr(13) + Chr(10)
            End If
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Do While True
            npos = InStr(npos + 1, Conjugaison.Text, Chr(10))
            If npos = 0 Then
                Exit Do
            End If
            Conjugaison.Select(npos - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim Terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local list shadows the field and starts with j', because every form of the
        ' auxiliary used here begins with a vowel, so no first-letter test is needed.
        Dim pronom() As String = {"j' " + Chr(9) + Chr(9), "tu " + Chr(9) + Chr(9), "il, elle, on ", "nous " + Chr(9), "vous " + Chr(9), "ils, elles " + Chr(9)}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            ' The auxiliary comes before the participle, so the colored part lies inside the line
            ' rather than at its end.
            Co = Co + pronom(ix) + Chr(9) + Terminaison(ix) + participe.Text + Chr(13) + Chr(10)
        Next ix
        Conjugaison.Text = Co

        ' Each auxiliary is searched for from one character past the previous match, so the six
        ' forms are found line by line in order. The one-based result minus one gives the
        ' zero-based start for Select, and the form's own length gives the span.
        Dim npos As Integer = 1
        Dim TL As Integer
        For jx = 0 To 5
            npos = InStr(npos + 1, Conjugaison.Text, Terminaison(jx))
            TL = Terminaison(jx).Length
            Conjugaison.Select(npos - 1, TL)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next jx
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Auxiliary in the imperfect; followed by the participle, it forms the plus-que-parfait.
        Dim Terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " + Chr(9) + Chr(9), "tu " + Chr(9) + Chr(9), "il, elle, on ", "nous " + Chr(9), "vous " + Chr(9), "ils, elles " + Chr(9)}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            Co = Co + pronom(ix) + Chr(9) + Terminaison(ix) + participe.Text + Chr(13) + Chr(10)
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Dim TL As Integer
        For jx = 0 To 5
            npos = InStr(npos + 1, Conjugaison.Text, Terminaison(jx))
            TL = Terminaison(jx).Length
            Conjugaison.Select(npos - 1, TL)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next jx
    End Sub
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Auxiliary in the passé simple, padded with a trailing space like the other compound
        ' tenses.
        Dim Terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " + Chr(9) + Chr(9), "tu " + Chr(9) + Chr(9), "il, elle, on ", "nous " + Chr(9), "vous " + Chr(9), "ils, elles " + Chr(9)}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            Co = Co + pronom(ix) + Chr(9) + Terminaison(ix) + participe.Text + Chr(13) + Chr(10)
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Dim TL As Integer
        For jx = 0 To 5
            npos = InStr(npos + 1, Conjugaison.Text, Terminaison(jx))
            TL = Terminaison(jx).Length
            Conjugaison.Select(npos - 1, TL)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next jx
    End Sub
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Auxiliary in the future, searched and colored the same way as the other compound tenses.
        Dim Terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " + Chr(9) + Chr(9), "tu " + Chr(9) + Chr(9), "il, elle, on ", "nous " + Chr(9), "vous " + Chr(9), "ils, elles " + Chr(9)}
        Dim Co As String = ""
        Dim ix As Integer

        For ix = 0 To 5
            Co = Co + pronom(ix) + Chr(9) + Terminaison(ix) + participe.Text + Chr(13) + Chr(10)
        Next ix
        Conjugaison.Text = Co

        Dim npos As Integer = 1
        Dim TL As Integer
        For jx = 0 To 5
            npos = InStr(npos + 1, Conjugaison.Text, Terminaison(jx))
            TL = Terminaison(jx).Length
            Conjugaison.Select(npos - 1, TL)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next jx
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer is updated too, so the Activated handler reloads the same verb later.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping the last two characters gives the radical (cueillir gives cueill, and the
        ' participle cueilli); an infinitive shorter than two characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeCueillir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated and rebuilds the radical, participle and first
        ' letter from Aconjuguer, so the tense buttons work on the current verb.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the default instance of the subjunctive form.
        My.Forms.TroisiemeCueillirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form's default instance together with this form.
        My.Forms.TroisiemeCueillirS.Close()
        Me.Close()
    End Sub
End Class
