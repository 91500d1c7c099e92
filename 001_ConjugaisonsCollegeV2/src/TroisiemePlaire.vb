''' <summary>
''' Conjugates French verbs ending in "aire", such as plaire, taire and faire, for a Windows form,
''' and colours the endings or auxiliaries it writes into the Conjugaison box. Choosing a verb in
''' Verbes, or activating the form, fills infinitif, radical, participe and the private first letter
''' premiereL from the infinitive. The tense buttons all read those values, so one of these two
''' handlers must run before any conjugation is correct. Simple tenses append padded endings to the
''' radical and colour them red by position. Compound tenses join an auxiliary to the participle and
''' colour each auxiliary blue. The infinitive is also shared through Aconjuguer.
''' </summary>
Public Class TroisiemePlaire
    Dim premiereL As String
    ''' <summary>
    ''' Entries 0 to 5 are the six persons, padded with tabs so the verb forms line up in a column;
    ''' entry 6 is the elided "j' " used for first person singular when the verb starts with a
    ''' vowel.
    ''' </summary>
    Dim pronom As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim A As Integer, PGrp3 As String = ""
        ' Every ending is padded to six characters so the highlight loop can colour a fixed width
        ' before each line break.
        Dim t = {"ais   ", "ais   ", "aît   ", "aisons", "aisez ", "aisent"}
        For A = 0 To 5
            ' Third person singular of taire takes "ait" without the circumflex, so "t" gives "il,
            ' elle, on  tait".
            If (infinitif.Text = "taire" And A = 2) Then
                PGrp3 = PGrp3 + pronom(A) & vbTab & radical.Text & "ait   " & vbCrLf
            ElseIf (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (A = 0) Then
                PGrp3 = PGrp3 + pronom(6) & vbTab & radical.Text & t(A) + vbCrLf
            Else
                PGrp3 = PGrp3 + pronom(A) & vbTab & radical.Text & t(A) & vbCrLf
            End If
        Next

        Conjugaison.Text = PGrp3
        ' Scans for each line feed and colours the six characters before it: for "fais   "
        ' followed by the break, Select starts at pos - 7 because InStr is one-based and Select is
        ' zero-based. The loop ends through Exit Sub once InStr returns 0.
        Dim pos As Integer
        pos = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit Sub
            Conjugaison.Select((pos - 7), 6)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim A As Integer, PGrp3 As String = ""

        ' These endings are padded to eight characters, the length of "aisaient", and the
        ' highlight below selects eight.
        Dim s = {"aisais  ", "aisais  ", "aisait  ", "aisions ", "aisiez  ", "aisaient"}

        For A = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (A = 0) Then
                PGrp3 = PGrp3 + pronom(6) & vbTab & radical.Text & s(A) + vbCrLf
            Else
                PGrp3 = PGrp3 + pronom(A) & vbTab & radical.Text & s(A) & vbCrLf
            End If
        Next
        Conjugaison.Text = PGrp3
        Dim pos As Integer
        pos = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit Sub
            ' Same scan as in the present, but the width is 8, matching the padding of the
            ' imparfait endings.
            Conjugaison.Select((pos - 9), 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim A As Integer, PGrp3 As String = ""
        ' Future endings are six characters wide, like the present, so the same offsets of 7 and 6
        ' apply.
        Dim w = {"airai ", "airas ", "aira  ", "airons", "airez ", "airont"}

        For A = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (A = 0) Then
                PGrp3 = PGrp3 + pronom(6) & vbTab & radical.Text & w(A) + vbCrLf
            Else
                PGrp3 = PGrp3 + pronom(A) & vbTab & radical.Text & w(A) + vbCrLf
            End If
        Next
        Conjugaison.Text = PGrp3
        Dim pos As Integer
        pos = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit Sub
            Conjugaison.Select((pos - 7), 6)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim A As Integer, PGrp3 As String = ""
        ' Only three imperative persons exist and no pronouns are written, so each line is just
        ' the radical plus a six-character ending.
        Dim v = {"ais   ", "aisons", "aisez "}
        For A = 0 To 2
            PGrp3 = PGrp3 + radical.Text & v(A) + vbCrLf
        Next
        Conjugaison.Text = PGrp3

        Dim pos As Integer
        pos = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit Sub
            Conjugaison.Select((pos - 7), 6)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Ending widths are five, so "pl" gives "plus" for the first person and the highlight
        ' selects five characters before each break.
        Dim r = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim rad As String
        rad = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim A As Integer, PGrp3 As String = ""
        For A = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (A = 0) Then
                PGrp3 = PGrp3 + pronom(6) & vbTab & radical.Text & r(A) + vbCrLf
            Else
                PGrp3 = PGrp3 + pronom(A) & vbTab & radical.Text & r(A) + vbCrLf
            End If
        Next
        Conjugaison.Text = PGrp3
        Dim pos As Integer
        pos = 1
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then Exit Sub
            Conjugaison.Select((pos - 6), 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim A, u, n, t As Integer, PGrp3 As String = ""
        Dim v = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The auxiliary avoir begins with a vowel, so this pronoun list always uses "j' " and
        ' needs no check on premiereL.
        Dim k = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For A = 0 To 5
            PGrp3 = PGrp3 + k(A) & vbTab & v(A) & participe.Text + vbCrLf
        Next
        Conjugaison.Text = PGrp3

        ' Finds the six auxiliaries in order, each search starting just after the previous match,
        ' and colours each one blue; u - 1 turns InStr's one-based result into Select's zero-based
        ' start.
        u = 1
        t = 0
        Do
            u = InStr(u + 1, Conjugaison.Text, v(t))
            n = v(t).Length
            Conjugaison.Select((u - 1), n)
            Conjugaison.SelectionColor = Color.Blue
            t = t + 1
        Loop While t <= 5
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim A, u, n, t As Integer, PGrp3 As String = ""
        ' Same layout as the passé composé, with avoir in the imparfait; the loop below colours
        ' each auxiliary by its own length.
        Dim v = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim k = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For A = 0 To 5
            PGrp3 = PGrp3 + k(A) & vbTab & v(A) & participe.Text + vbCrLf
        Next
        Conjugaison.Text = PGrp3

        u = 1
        t = 0
        Do
            u = InStr(u + 1, Conjugaison.Text, v(t))
            n = v(t).Length
            Conjugaison.Select((u - 1), n)
            Conjugaison.SelectionColor = Color.Blue
            t = t + 1
        Loop While t <= 5
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim A, u, n, t As Integer, PGrp3 As String = ""
        ' Auxiliary is avoir in the passé simple; "eûmes" and "eûtes" carry the circumflex.
        Dim v = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim k = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For A = 0 To 5
            PGrp3 = PGrp3 + k(A) & vbTab & v(A) & participe.Text + vbCrLf
        Next
        Conjugaison.Text = PGrp3

        u = 1
        t = 0
        Do
            u = InStr(u + 1, Conjugaison.Text, v(t))
            n = v(t).Length
            Conjugaison.Select((u - 1), n)
            Conjugaison.SelectionColor = Color.Blue
            t = t + 1
        Loop While t <= 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim A, u, n, t As Integer, PGrp3 As String = ""
        ' Auxiliary is avoir in the future, found and coloured blue one line at a time.
        Dim v = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim k = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        For A = 0 To 5
            PGrp3 = PGrp3 + k(A) & vbTab & v(A) & participe.Text + vbCrLf
        Next
        Conjugaison.Text = PGrp3

        u = 1
        t = 0
        Do
            u = InStr(u + 1, Conjugaison.Text, v(t))
            n = v(t).Length
            Conjugaison.Select((u - 1), n)
            Conjugaison.SelectionColor = Color.Blue
            t = t + 1
        Loop While t <= 5
    End Sub
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Also stores the choice in Aconjuguer, which the Activated handler reads back.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last four characters, the "aire" part, leaving the stem after which the
        ' endings start with "a": "plaire" gives "pl" and "faire" gives "f". An infinitive shorter
        ' than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' Participle is stem plus "u", so "plaire" gives "plu".
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemePlaire_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gets focus, so a verb set in Aconjuguer elsewhere is reloaded
        ' and its radical, participle and first letter are derived again, the same way as on
        ' selection.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Subjunctive forms are shown by the separate TroisiemePlaireS form.
        TroisiemePlaireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form together with this one.
        TroisiemePlaireS.Close() : Close()
    End Sub
End Class
