''' <summary>
''' Conjugates a French verb into six lines of text in the Conjugaison box and colours part of each
''' line. Choosing an entry in Verbes, or activating the form, copies the verb into infinitif and
''' derives radical, participe and premiereL from it. Each tense button then reads those values. The
''' four single-word tense buttons append a space-padded ending to radical and colour it red. The
''' four two-word tense buttons put an auxiliary before participe and colour the auxiliary blue. The
''' verb is also stored in ModuleTroisiemeGroupe.Aconjuguer, so activating the form again restores
''' it.
''' </summary>
Public Class TroisiemeConduireS
    ''' <summary>
    ''' First character of the infinitive, compared case-sensitively with lowercase vowels and "é"
    ''' to decide whether row 0 uses the elided pronoun at index 6.
    ''' </summary>
    Private premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to exactly five characters so that each line ends at the same
        ' distance from its line break, which the red-colouring loop below depends on.
        Dim terminaisonP() As String = {"se   ", "ses  ", "se   ", "sions", "siez ", "sent "}
        Dim pronoms() As String = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}

        Dim c As String
        Dim i As Integer
        c = ""
        For i = 0 To 5
            ' Only the first-person row (i = 0) switches to "que j'"; all other rows use
            ' pronoms(i) directly.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                c = c + pronoms(6) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            Else
                c = c + pronoms(i) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            End If
        Next i

        Conjugaison.Text = c
        ' coloration en rouge des terminaisons
        Dim start As Integer
        start = 1
        Dim space As Integer
        ' à ajuster avec la première lettre du verbe
        space = 6
        ' Each line ends with a line break, so the search finds six breaks and then InStr returns
        ' 0, which ends the loop; the first search starts at position 2.
        While (start <> 0)
            ' With each break stored as a single Chr(10), a break at 1-based position p sits at
            ' 0-based p-1, so the five-character ending starts at p-1-5 = p-6, which is why space
            ' is 6.
            start = InStr(start + 1, Conjugaison.Text, Chr(10))
            If (start = 0) Then
                Exit While
            End If
            Conjugaison.[Select](start - space, 5)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Endings are padded to eight characters, so space below is 9 (8 + 1) by the same
        ' arithmetic as in present_Click.
        Dim terminaisonP() As String = {"sisse   ", "sisses  ", "sît     ", "sissions", "sissiez ", "sissent "}
        Dim pronoms() As String = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}
        Dim c As String
        Dim i As Integer
        c = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                c = c + pronoms(6) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            Else
                c = c + pronoms(i) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = c


        ' coloration en rouge des terminaisons
        Dim start As Integer
        start = 1
        Dim space As Integer
        space = 9

        While (start <> 0)
            start = InStr(start + 1, Conjugaison.Text, Chr(10))
            If (start = 0) Then
                Exit While
            End If

            Conjugaison.[Select](start - space, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim auxiliaire() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' This list has no non-elided first-person entry and no premiereL check, so row 0 always
        ' reads "que j'".
        Dim pronoms() As String = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}
        Dim c As String
        Dim i As Integer
        Dim index As Integer
        Dim [long] As Integer
        c = ""
        For i = 0 To 5
            c = c + pronoms(i) + vbTab + auxiliaire(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = c
        index = 1
        [long] = 0
        For i = 0 To 5
            ' Each search starts just after the previous match, so the auxiliaries are found in
            ' line order; Select subtracts 1 to turn InStr's 1-based result into a 0-based index.
            index = InStr(index + 1, Conjugaison.Text, auxiliaire(i))
            ' The length includes the auxiliary's trailing space, so that space is coloured as
            ' well.
            [long] = auxiliaire(i).Length()
            Conjugaison.[Select](index - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}
        Dim c As String
        Dim i As Integer
        Dim index As Integer
        Dim [long] As Integer
        c = ""
        For i = 0 To 5
            c = c + pronoms(i) + vbTab + auxiliaire(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = c
        index = 1
        [long] = 0
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.[Select](index - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Endings are padded to six characters and space below is 7, following the same rule of
        ' pad length plus one.
        Dim terminaisonP() As String = {"rais  ", "rais  ", "rait  ", "rions ", "riez  ", "raient"}
        ' Unlike the que-forms, these pronouns carry no "que", but the row-0 elision rule with
        ' index 6 is the same.
        Dim pronoms() As String = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}
        Dim c As String
        Dim start As Integer
        Dim i As Integer
        c = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                c = c + pronoms(6) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            Else
                c = c + pronoms(i) + vbTab + radical.Text + terminaisonP(i) + vbCrLf
            End If
        Next i

        Conjugaison.Text = c
        ' coloration en rouge des terminaisons

        start = 1
        ' à ajuster avec la première lettre du verbe
        Dim space As Integer
        space = 7
        While (start <> 0)
            start = InStr(start + 1, Conjugaison.Text, Chr(10))
            If (start = 0) Then
                Exit While
            End If

            Conjugaison.[Select](start - space, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim auxiliaire() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        ' The first entry is fixed as "j'", as in the other compound tenses.
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim c As String, i As Integer, index As Integer, [long] As Integer
        c = ""
        For i = 0 To 5
            c = c + pronoms(i) + vbTab + auxiliaire(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = c
        index = 1
        [long] = 0
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.[Select](index - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}
        Dim c As String, i As Integer, index As Integer, [long] As Integer
        c = ""
        For i = 0 To 5
            c = c + pronoms(i) + vbTab + auxiliaire(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = c
        index = 1
        [long] = 0
        For i = 0 To 5
            index = InStr(index + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.[Select](index - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Saving the verb in the shared module is what lets the Activated handler rebuild the same
        ' verb later.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' extraire la premiere lettre du nouveau verbe
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "t"
        ' Any first letter outside the six lowercase vowels tested in the tense handlers,
        ' including an uppercase vowel, keeps the non-elided "je" pronoun.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeConduireS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation recomputes all derived fields from the shared value, repeating the same
        ' derivation as Verbes_SelectedIndexChanged, so the two must be kept in step.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the default instance of the TroisiemeConduire form through My.Forms before
        ' closing this form.
        My.Forms.TroisiemeConduire.Close()
        Me.Close()
    End Sub

End Class
