''' <summary>
''' Conjugates a verb picked from the Verbes list into the Conjugaison box, with one button per
''' tense. Simple tenses colour their endings red and compound tenses colour their auxiliary blue.
''' Choosing a verb, or activating the window, derives the radical, the participle and the first
''' letter from the infinitive. The tense buttons only read those values, so one of those two events
''' must run first. Aconjuguer carries the chosen verb across activations, and the remaining buttons
''' show or close the related windows.
''' </summary>
Public Class TroisiemeAsseoir2
    'permet de conjuguer d'autres verbes 
    Dim premiereL As String
    ''' <summary>
    ''' Index 6 is the elided "j'" form, used instead of index 0 before a vowel. The uneven tab
    ''' counts keep the conjugated forms lined up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to exactly 5 characters so the colouring loop below can find it
        ' at a fixed distance before each line feed.
        Dim terminaison() As String = {"ieds ", "ieds ", "ied  ", "eyons", "eyez ", "eyent"}
        Dim phrase As String
        Dim j As Integer

        phrase = ""

        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (j = 0) Then
                phrase = phrase + pronom(6) + vbTab + radical.Text + terminaison(j) + vbNewLine
            Else
                phrase = phrase + pronom(j) + vbTab + radical.Text + terminaison(j) + vbNewLine
            End If
        Next

        Conjugaison.Text = phrase

        ' Starting at 1 makes InStr search from position 2. Each pass then searches just past the
        ' previous line feed, so each of the six lines is coloured once, and the loop stops when
        ' InStr returns 0.
        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit While
            End If
            ' InStr is 1-based, so the line feed sits at 0-based j-1, and the 5-character ending
            ' occupies j-6 to j-2. This assumes the box holds a lone line feed at each line end.
            ' Changing an ending's padded width requires changing both numbers here.
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub


    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to 7 characters, which matches the Select(j - 8, 7) below.
        Dim terminaison() As String = {"eyais  ", "eyais  ", "eyait  ", "eyions ", "eyiez  ", "eyaient"}
        Dim phrase As String
        Dim j As Integer

        phrase = ""

        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (j = 0) Then
                phrase = phrase + pronom(6) + vbTab + radical.Text + terminaison(j) + vbNewLine
            Else
                phrase = phrase + pronom(j) + vbTab + radical.Text + terminaison(j) + vbNewLine
            End If
        Next

        Conjugaison.Text = phrase

        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit While
            End If
            ' This is the same arithmetic as in the present tense, but for 7-character endings.
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' These endings are padded to 6 characters, which matches the Select(j - 7, 6) below.
        Dim terminaison() As String = {"iérai ", "iéras ", "iéra  ", "iérons", "iérez ", "iéront"}
        Dim phrase As String
        Dim j As Integer

        phrase = ""

        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (j = 0) Then
                phrase = phrase + pronom(6) + vbTab + radical.Text + terminaison(j) + vbNewLine
            Else
                phrase = phrase + pronom(j) + vbTab + radical.Text + terminaison(j) + vbNewLine
            End If
        Next

        Conjugaison.Text = phrase

        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit While
            End If
            Conjugaison.Select(j - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' There are only three imperative persons and no pronouns, so the loop runs from 0 to 2
        ' and builds just three lines.
        Dim terminaison() As String = {"ieds ", "eyons", "eyez "}
        Dim phrase As String
        Dim j As Integer

        phrase = ""

        For j = 0 To 2
            phrase = phrase + radical.Text + terminaison(j) + vbNewLine
        Next

        Conjugaison.Text = phrase
        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit While
            End If
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Each ending is padded to 5 characters, which the Select(j - 6, 5) offset below relies
        ' on.
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim rad As String
        Dim phrase As String
        Dim j As Integer

        ' This needs a non-empty radical, otherwise the length passed to Substring is negative and
        ' it throws.
        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        phrase = ""

        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (j = 0) Then
                phrase = phrase + pronom(6) + vbTab + radical.Text + terminaison(j) + vbNewLine
            Else
                phrase = phrase + pronom(j) + vbTab + radical.Text + terminaison(j) + vbNewLine
            End If
        Next

        Conjugaison.Text = phrase

        j = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit While
            End If
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field. Every auxiliary starts with a vowel, so the first
        ' person is always "j'" and no vowel test is needed.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim phrase As String
        Dim j, debut, longueur, k As Integer

        phrase = ""
        For j = 0 To 5
            ' A compound line is the pronoun, then the auxiliary with its trailing space, then the
            ' participle, for example "j'" then "ai assis".
            phrase = phrase + pronom(j) + vbTab + terminaison(j) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = phrase

        debut = 1

        For k = 0 To 5
            ' Each search starts just past the previous match, so the auxiliaries are found in
            ' line order. Select then turns the 1-based InStr result into a 0-based start, and the
            ' highlight includes the auxiliary's trailing space.
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(k))
            longueur = terminaison(k).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' This follows the same compound scheme as the passé composé, using the imperfect of the
        ' auxiliary.
        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim phrase As String
        Dim j, debut, longueur, k As Integer

        phrase = ""
        For j = 0 To 5
            phrase = phrase + pronom(j) + vbTab + terminaison(j) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = phrase

        debut = 1

        For k = 0 To 5
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(k))
            longueur = terminaison(k).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' This follows the same compound scheme, using the simple past of the auxiliary.
        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim phrase As String
        Dim j, debut, longueur, k As Integer

        phrase = ""
        For j = 0 To 5
            phrase = phrase + pronom(j) + vbTab + terminaison(j) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = phrase

        debut = 1


        For k = 0 To 5
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(k))
            longueur = terminaison(k).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' This follows the same compound scheme, using the future of the auxiliary.
        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim phrase As String
        Dim j, debut, longueur, k As Integer

        phrase = ""
        For j = 0 To 5
            phrase = phrase + pronom(j) + vbTab + terminaison(j) + participe.Text + vbNewLine
        Next
        Conjugaison.Text = phrase

        debut = 1

        For k = 0 To 5
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(k))
            longueur = terminaison(k).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub radical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radical.Click

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Dropping the last four letters gives the radical. For "asseoir" (7 letters),
        ' Substring(0, 3) gives "ass". An infinitive shorter than 4 characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' Appending "is" to the radical gives the participle, for example "ass" becomes "assis".
        ' The compound-tense buttons use this participle.
        participe.Text = radical.Text + "is"
        ' Taking the first letter of the infinitive gives the same letter as the radical's first
        ' letter. The present, imperfect, future and passé simple buttons test it for a vowel to
        ' choose "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeAsseoir2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' This runs on every activation, so coming back to this window reloads the verb from
        ' Aconjuguer, where the list stores its choice.
        infinitif.Text = Aconjuguer
        Aconjuguer = infinitif.Text
        ' This repeats the list handler's derivation, so both ways into the form leave the
        ' radical, participle and first letter consistent with the infinitive.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "is"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' This shows the default instance of TroisiemeAsseoir2S.
        TroisiemeAsseoir2S.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the default instances of the three related forms before closing this form itself.
        TroisiemeAsseoir.Close()
        TroisiemeAsseoir2S.Close()
        TroisiemeAsseoirS.Close()
        Close()
    End Sub

End Class
