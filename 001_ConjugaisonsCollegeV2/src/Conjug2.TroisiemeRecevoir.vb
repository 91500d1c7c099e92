''' <summary>
''' Conjugates French verbs ending in cevoir, with one button per tense that writes the persons into
''' the Conjugaison box and colours the part that changes. Choosing a verb in the list, or
''' activating the form, splits the infinitive into a radical (all but its last six letters), a
''' participle (radical plus çu) and a first letter. The simple tenses read the radical and first
''' letter, add endings padded to a fixed width, and colour those endings red by counting back from
''' each line feed. The compound tenses read the participle and colour the auxiliary blue by
''' searching for it. The form opens TroisiemeRecevoirS and closes it together with itself.
''' </summary>
Public Class TroisiemeRecevoir
    ''' <summary>
    ''' First letter of the infinitive. The simple-tense handlers compare it with a, e, i, o, u and
    ''' é to decide whether the first person is elided.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Pronoun labels padded with tabs so the forms line up in a column. Index 6 holds j', which
    ''' replaces je (index 0) before a vowel.
    ''' </summary>
    Dim pronom() As String = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", _
                                           "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim r, cpt As Integer
        Dim sc As String
        Dim term() As String
        ' Each ending is padded with spaces to seven characters, so the highlighting below can use
        ' one fixed offset on every line.
        term = New String() {"çois   ", "çois   ", "çoit   ", "cevons ", "cevez  ", "çoivent"}
        sc = ""
        For cpt = 0 To 5
            ' Only the first person is elided. For apercevoir, premiereL is a, so line one reads
            ' j' aperçois, while tu still uses pronom(1).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                sc = sc + pronom(6) & vbTab & radical.Text & term(cpt) & vbCrLf
            Else
                sc = sc + pronom(cpt) & vbTab & radical.Text & term(cpt) & vbCrLf
            End If
        Next

        Conjugaison.Text = sc

        ' r holds the 1-based position of the last line feed found. Each InStr starts one past it,
        ' and a result of 0 means none is left, which ends the loop.
        r = 1
        While (r <> 0)
            r = InStr(r + 1, Conjugaison.Text, vbLf)
            If (r = 0) Then
                Exit While
            Else
                ' Select is 0-based, so with the line feed at 1-based r this covers positions r-8
                ' to r-2. Those are the seven characters just before the line feed, where the
                ' padded ending closes the line.
                Conjugaison.Select(r - 8, 7)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim r, cpt As Integer
        Dim sc As String
        Dim term() As String
        ' These endings are padded to eight characters, the length of cevaient, so the selection
        ' below shifts to r-9 with length 8.
        term = New String() {"cevais  ", "cevais  ", "cevait  ", "cevions ", "ceviez  ", "cevaient"}
        sc = ""
        For cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                sc = sc + pronom(6) & vbTab & radical.Text & term(cpt) & vbCrLf
            Else
                sc = sc + pronom(cpt) & vbTab & radical.Text & term(cpt) & vbCrLf
            End If
        Next

        Conjugaison.Text = sc

        r = 1
        While (r <> 0)
            r = InStr(r + 1, Conjugaison.Text, vbLf)
            If (r = 0) Then
                Exit While
            Else
                Conjugaison.Select(r - 9, 8)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim r, cpt As Integer
        Dim sc As String
        Dim term() As String
        ' The endings are seven characters wide again, so the same r-8, 7 selection as in the
        ' present applies.
        term = New String() {"cevrai ", "cevras ", "cevra  ", "cevrons", "cevrez ", "cevront"}
        sc = ""
        For cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                sc = sc + pronom(6) & vbTab & radical.Text & term(cpt) & vbCrLf
            Else
                sc = sc + pronom(cpt) & vbTab & radical.Text & term(cpt) & vbCrLf
            End If
        Next

        Conjugaison.Text = sc

        r = 1
        While (r <> 0)
            r = InStr(r + 1, Conjugaison.Text, vbLf)
            If (r = 0) Then
                Exit While
            Else
                Conjugaison.Select(r - 8, 7)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim r, cpt As Integer
        Dim sc As String
        Dim term() As String
        ' Only three persons, with no pronoun and no elision. The endings are six characters wide,
        ' hence the r-7, 6 selection.
        term = New String() {"çois  ", "cevons", "cevez "}
        sc = ""
        For cpt = 0 To 2
            sc = sc + radical.Text & term(cpt) & vbCrLf
        Next
        Conjugaison.Text = sc

        r = 1
        While (r <> 0)
            r = InStr(r + 1, Conjugaison.Text, vbLf)
            If (r = 0) Then
                Exit While
            Else
                Conjugaison.Select(r - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim r, cpt As Integer
        Dim sc, r2 As String
        Dim term() As String
        ' Six-character endings, matched by the r-7, 6 selection below. The lines use the full
        ' radical.
        term = New String() {"çus   ", "çus   ", "çut   ", "çûmes ", "çûtes ", "çurent"}
        r2 = radical.Text.Substring(0, Len(radical.Text) - 1)
        sc = ""
        For cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                sc = sc + pronom(6) & vbTab & radical.Text & term(cpt) & vbCrLf
            Else
                sc = sc + pronom(cpt) & vbTab & radical.Text & term(cpt) & vbCrLf
            End If
        Next
        Conjugaison.Text = sc

        r = 1
        While (r <> 0)
            r = InStr(r + 1, Conjugaison.Text, vbLf)
            If (r = 0) Then
                Exit While
            Else
                Conjugaison.Select(r - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' The auxiliary avoir starts with a vowel, so the first pronoun here is always j'. Each
        ' auxiliary ends with a space that separates it from the participle.
        Dim tps() As String = New String() {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim pron() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", _
                                             "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim sc As String
        Dim cpt, r, longueur As Integer
        sc = ""
        For cpt = 0 To 5
            sc = sc + pron(cpt) & vbTab & tps(cpt) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = sc
        r = 1
        For cpt = 0 To 5
            ' Each search starts just past the previous match, so the auxiliaries are found in
            ' line order. This is why a repeated form, such as avais for je and tu, matches the
            ' second line on the second search.
            r = InStr(r + 1, Conjugaison.Text, tps(cpt))
            longueur = tps(cpt).Length
            ' InStr is 1-based and Select is 0-based, hence r-1. The length is that of the
            ' auxiliary, including its trailing space.
            Conjugaison.Select(r - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same layout as the passé composé, using the imperfect of avoir. Avais appears twice,
        ' which the forward search handles.
        Dim tps() As String = New String() {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pron() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", _
                                             "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim sc As String
        Dim cpt, r, longueur As Integer
        sc = ""
        For cpt = 0 To 5
            sc = sc + pron(cpt) & vbTab & tps(cpt) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = sc
        r = 1
        For cpt = 0 To 5
            r = InStr(r + 1, Conjugaison.Text, tps(cpt))
            longueur = tps(cpt).Length
            Conjugaison.Select(r - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Uses the simple past of avoir, where eus repeats for je and tu, so it relies on the same
        ' forward search.
        Dim tps() As String = New String() {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pron() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", _
                                             "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim sc As String
        Dim cpt, r, longueur As Integer
        sc = ""
        For cpt = 0 To 5
            sc = sc + pron(cpt) & vbTab & tps(cpt) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = sc
        r = 1
        For cpt = 0 To 5
            r = InStr(r + 1, Conjugaison.Text, tps(cpt))
            longueur = tps(cpt).Length
            Conjugaison.Select(r - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim tps() As String = New String() {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pron() As String = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", _
                                             "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim sc As String
        Dim cpt, r, longueur As Integer
        sc = ""
        For cpt = 0 To 5
            sc = sc + pron(cpt) & vbTab & tps(cpt) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = sc
        r = 1
        For cpt = 0 To 5
            r = InStr(r + 1, Conjugaison.Text, tps(cpt))
            longueur = tps(cpt).Length
            Conjugaison.Select(r - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen verb is also stored in Aconjuguer, which the Activated handler reads back.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last six characters, the cevoir ending, so the infinitive must be at least six
        ' characters long. For example, recevoir gives radical re, participle reçu and premiereL
        ' r.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
        ' Must come after the radical is set, because the participle is built from it.
        participe.Text = radical.Text & "çu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeRecevoir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Reloads the verb from Aconjuguer each time the form becomes active and derives the same
        ' three fields as the list handler, so both paths leave the form in the same state.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
        participe.Text = radical.Text & "çu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        My.Forms.TroisiemeRecevoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes TroisiemeRecevoirS before this form, so the form opened by BtnSubjonctif goes
        ' away with it.
        My.Forms.TroisiemeRecevoirS.Close()
        Me.Close()
    End Sub

End Class
