''' <summary>
''' Displays the conjugation of French verbs ending in "ire" in a rich text box, with one tense per
''' button. Choosing a verb, or activating the form, fills the infinitive, radical and participle
''' boxes and records the verb's first letter. The tense handlers then read those boxes. Simple
''' tenses build each line from a pronoun, tabs, the radical and a space-padded ending, then colour
''' the endings red by locating each line break. Compound tenses build each line from a pronoun, an
''' auxiliary of avoir and the participle, then colour each auxiliary blue. The subjunctive opens on
''' a separate form, which closes together with this one.
''' </summary>
Public Class TroisiemeRire
    ''' <summary>
    ''' First character of the infinitive. It is compared case-sensitively with lowercase vowels to
    ''' decide whether the first person uses elided j'. It stays Nothing until the Activated or
    ''' selection handler runs, so no elision happens before then.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the verbs line up in one column. Indexes 0 to 5 follow person
    ''' order, and index 6 is the elided form that replaces index 0 when the verb starts with a
    ''' vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)} 'tableau des pronoms

    Private Sub present_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles present.Click
        Dim I As Integer 'variable de compte
        ' Endings are padded with spaces to four characters so one fixed selection length covers
        ' every ending.
        Dim terminaison() As String = {"is  ", "is  ", "it  ", "ions", "iez ", "ient"} 'tableau des terminaisons
        Dim resultat As String = "" 'variable de résultat

        'en privilegiant aucune exception (a, e, i, o, u, é) en tete de verbe
        'sauf chaine "rire"
        'Je tiens à faire un commentaire à la place du chiffre 6 car je ne trouve pas d'autre moyen pour mettre en place la récursivité du tableau pronoms()
        For I = 0 To 5
            ' Only the first-person row (I = 0) swaps in pronom(6); for example, first letter "s"
            ' keeps "je".
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0) Then
                resultat = resultat & pronom(6) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            Else
                resultat = resultat & pronom(I) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            End If
        Next

        ' The highlighting below must follow this assignment, because the positions it selects
        ' only exist in the new text.
        Conjugaison.Text = resultat 'affichage du résultat dans le controle principal
        I = 1 'repositionnement de l'index
        While I <> 0
            ' InStr is 1-based and starts just after the previous line break, so each pass finds
            ' the next one. It returns 0 after the last line, which ends the loop.
            I = InStr(I + 1, Conjugaison.Text, ControlChars.Lf)
            If I = 0 Then
                Exit While
            Else
                ' The rich text box holds line breaks as a single Lf, so the four ending
                ' characters sit just before it. For "rire", the first Lf is at position 12, and
                ' Select(7, 4) covers "is  ".
                Conjugaison.Select(I - 5, 4)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim I As Integer 'variable de compte
        ' Endings are padded to six characters to match Select(I - 7, 6) below.
        Dim terminaison() As String = {"iais  ", "iais  ", "iait  ", "iions ", "iiez  ", "iaient"} 'tableau des terminaisons
        Dim resultat As String = "" 'variable de résultat

        'en privilegiant aucune exception (a, e, i, o, u, é) en tete de verbe
        'sauf chaine "rire"
        For I = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0) Then
                resultat = resultat & pronom(6) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            Else
                resultat = resultat & pronom(I) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            End If
        Next

        Conjugaison.Text = resultat 'affichage du résultat dans le controle principal
        I = 1
        While I <> 0
            I = InStr(I + 1, Conjugaison.Text, ControlChars.Lf)
            If I = 0 Then
                Exit While
            Else
                ' Six-character endings, so the selection starts seven before the 1-based
                ' line-break position.
                Conjugaison.Select(I - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim I As Integer
        ' Endings are padded to five characters to match Select(I - 6, 5) below.
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim resultat As String = ""

        'en privilegiant aucune exception (a, e, i, o, u, é) en tete de verbe
        'sauf chaine "rire"
        For I = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0) Then
                resultat = resultat & pronom(6) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            Else
                resultat = resultat & pronom(I) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            End If
        Next

        Conjugaison.Text = resultat
        I = 1
        While I <> 0
            I = InStr(I + 1, Conjugaison.Text, ControlChars.Lf)
            If I = 0 Then
                Exit While
            Else
                Conjugaison.Select(I - 6, 5)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim I As Integer
        Dim terminaison() As String = {"is  ", "ions", "iez "}
        Dim resultat As String = ""

        For I = 0 To 2
            ' The imperative has no pronoun column; it gives three lines, for the tu, nous and
            ' vous forms, each just radical plus ending.
            resultat = resultat & radical.Text & terminaison(I) & ControlChars.NewLine
        Next

        Conjugaison.Text = resultat
        I = 1
        While I <> 0
            I = InStr(I + 1, Conjugaison.Text, ControlChars.Lf)
            If I = 0 Then
                Exit While
            Else
                ' Same offset as the present, since these endings are also four characters wide.
                Conjugaison.Select(I - 5, 4)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim I As Integer
        ' Endings are padded to five characters, matching Select(I - 6, 5).
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim modif As String 'variable qui va stocker le verbe auquel on a enlevé son dernier d
        Dim resultat As String = ""

        modif = radical.Text.Substring(0, Len(radical.Text) - 1)

        For I = 0 To 5
            If ((premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0) Then
                resultat = resultat & pronom(6) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            Else
                resultat = resultat & pronom(I) & Chr(9) & radical.Text & terminaison(I) & ControlChars.NewLine
            End If
        Next

        Conjugaison.Text = resultat
        I = 1
        While I <> 0
            I = InStr(I + 1, Conjugaison.Text, ControlChars.Lf)
            If I = 0 Then
                Exit While
            Else
                Conjugaison.Select(I - 6, 5)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim auxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first person is always elided here, because every auxiliary of avoir in these tenses
        ' starts with a vowel.
        Dim tabspronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim resultat As String = ""
        Dim I, lval, curs As Integer

        For I = 0 To 5
            resultat = resultat & tabspronom(I) & Chr(9) & auxiliaire(I) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = resultat
        I = 1
        For curs = 0 To 5
            ' Each search starts one past the previous match, so each auxiliary is found on its
            ' own line and not back in an earlier one.
            I = InStr(I + 1, Conjugaison.Text, auxiliaire(curs))
            lval = auxiliaire(curs).Length
            ' InStr gives a 1-based position and Select takes a 0-based one, hence I - 1. The
            ' trailing space of the auxiliary is coloured too.
            Conjugaison.Select(I - 1, lval)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim tabspronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim resultat As String = ""
        Dim I, lval, curs As Integer

        For I = 0 To 5
            resultat = resultat & tabspronom(I) & Chr(9) & auxiliaire(I) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = resultat
        I = 1
        For curs = 0 To 5
            ' The first and second persons both use "avais ". The second search begins at I + 1,
            ' past the first hit, so it colours the tu line rather than the je line again.
            I = InStr(I + 1, Conjugaison.Text, auxiliaire(curs))
            lval = auxiliaire(curs).Length
            Conjugaison.Select(I - 1, lval)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé simple forms of avoir, used to build the passé antérieur.
        Dim auxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim tabspronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim resultat As String = ""
        Dim I, lval, curs As Integer

        For I = 0 To 5
            resultat = resultat & tabspronom(I) & Chr(9) & auxiliaire(I) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = resultat
        I = 1
        For curs = 0 To 5
            I = InStr(I + 1, Conjugaison.Text, auxiliaire(curs))
            lval = auxiliaire(curs).Length
            Conjugaison.Select(I - 1, lval)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future forms of avoir, used to build the futur antérieur.
        Dim auxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim tabspronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim resultat As String = ""
        Dim I, lval, curs As Integer

        For I = 0 To 5
            resultat = resultat & tabspronom(I) & Chr(9) & auxiliaire(I) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = resultat
        I = 1
        For curs = 0 To 5
            I = InStr(I + 1, Conjugaison.Text, auxiliaire(curs))
            lval = auxiliaire(curs).Length
            Conjugaison.Select(I - 1, lval)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Each new selection rebuilds every derived box from the chosen item's text.
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Saving the verb here lets the Activated handler restore the same verb when the form
        ' regains focus.
        Aconjuguer = infinitif.Text 'le verbe à conjuguer
        ' Removing three characters from "sourire" gives "sour", and the participle becomes
        ' "souri". An infinitive shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3) 'le radical est le verbe auquel on enleve 3 caracteres à la fin ( : ire)
        participe.Text = radical.Text & "i" 'le participe passé
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeRire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form is activated, so any edits to the radical or participle boxes
        ' are overwritten from Aconjuguer on return.
        infinitif.Text = Aconjuguer 'le verbe à conjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3) 'le radical est le verbe auquel on enleve 3 caracteres à la fin ( : ire)
        participe.Text = radical.Text & "i" 'le participe passé
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive form through its default instance, and leaves this form open.
        TroisiemeRireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first so it does not stay open after this one closes.
        TroisiemeRireS.Close()
        Close()
    End Sub
End Class
