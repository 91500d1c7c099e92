''' <summary>
''' Shows French conjugation tables for a verb chosen from a list, and colours the tense endings or
''' auxiliary forms in the output box. The two handlers that take the verb,
''' Verbes_SelectedIndexChanged and Activated, set the shared fields premiereL and derniereL and the
''' radical and participe boxes, and each tense button reads them. A verb whose entry ends in "#"
''' keeps that mark in Aconjuguer and derniereL, and the compound-tense buttons then print a notice
''' instead of a table. The simple tenses join pronoun, radical and a fixed ending per person, then
''' colour each ending by a fixed offset from the line break after it.
''' </summary>
Public Class TroisiemeNaitreS
    ''' <summary>
    ''' First character of the infinitive, used to pick the elided first-person pronoun.
    ''' </summary>
    Dim premiereL$
    ''' <summary>
    ''' Last character of the raw list entry, where "#" means the verb has no participle.
    ''' </summary>
    Dim derniereL$
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim c As Integer
        Dim conjg As String
        ' Endings are padded with spaces to one width of 8, so every ending ends the same distance
        ' before its line break, which the highlighting loop needs.
        Dim Enken(0 To 5) As String
        Dim Pronom(0 To 6) As String
        Dim position As Integer
        Enken(0) = "aisse   "
        Enken(1) = "aisses  "
        Enken(2) = "aisse   "
        Enken(3) = "aissions"
        Enken(4) = "aissiez "
        Enken(5) = "aissent "
        Pronom(0) = "que je " & vbTab & vbTab
        Pronom(1) = "que tu " & vbTab & vbTab
        ' Entries with fewer characters are padded with tabs so the conjugated forms line up in
        ' one column.
        Pronom(2) = "qu'il, elle, on "
        Pronom(3) = "que nous " & vbTab
        Pronom(4) = "que vous " & vbTab
        Pronom(5) = "qu'ils, elles " & vbTab
        ' Elided form, used only in place of Pronom(0) for verbs starting with a vowel.
        Pronom(6) = "que j' " & vbTab & vbTab
        conjg = ""
        For c = 0 To 5
            ' Only the first row (c = 0) can be elided, and the test looks only at the
            ' infinitive's first letter.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                conjg &= Pronom(6) & vbTab & radical.Text & Enken(c) & vbCrLf
            Else
                conjg &= Pronom(c) & vbTab & radical.Text & Enken(c) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjg
        position = 1
        ' The box is a RichTextBox, so each vbCrLf is stored as a single LF. With the LF at
        ' 1-based position p, the 8-character ending starts at 0-based p - 9. For example, if the
        ' first LF is at 30, characters 21 to 28 turn red.
        While position <> 0
            ' The search starts at position + 1, so each pass finds the next line break, and the
            ' loop ends when InStr returns 0 after the last row.
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit While
            End If
            Conjugaison.Select(position - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim c As Integer
        Dim conjg As String
        Dim Enken(0 To 5) As String
        Dim Pronom(0 To 6) As String
        Dim position As Integer
        ' These endings are padded to width 10, so the selection below uses an offset of 11 and a
        ' length of 10.
        Enken(0) = "aquisse   "
        Enken(1) = "aquisses  "
        Enken(2) = "aquît     "
        Enken(3) = "aquissions"
        Enken(4) = "aquissiez "
        Enken(5) = "aquissent "
        Pronom(0) = "que je " & vbTab & vbTab
        Pronom(1) = "que tu " & vbTab & vbTab
        Pronom(2) = "qu'il, elle, on "
        Pronom(3) = "que nous " & vbTab
        Pronom(4) = "que vous " & vbTab
        Pronom(5) = "qu'ils, elles " & vbTab
        Pronom(6) = "que j' " & vbTab & vbTab
        conjg = ""
        For c = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                conjg &= Pronom(6) & vbTab & radical.Text & Enken(c) & vbCrLf
            Else
                conjg &= Pronom(c) & vbTab & radical.Text & Enken(c) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjg
        position = 1
        While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit While
            End If
            Conjugaison.Select(position - 11, 10)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Each auxiliary form is listed once per pronoun row, eight in all, with "il, qu'on" and
        ' "qu'elle" as separate rows, and the trailing spaces are part of the text that gets
        ' highlighted.
        Dim cond() As String = {"sois   ", "sois   ", "soit   ", "soit   ", "soyons ", "soyez  ", "soient ", "soient "}
        Dim Pronom() As String = {"que je " & vbTab, "que tu " & vbTab, "qu'il, qu'on ", "qu'elle" & vbTab, "que nous ", "que vous ", "qu'ils " & vbTab, "qu'elles " & vbTab}
        Dim c, L, Q As Integer
        Dim conjg As String
        ' Verbs marked "#" have no participle, so compound tenses print a notice in place of the
        ' table.
        If derniereL = "#" Then
            Conjugaison.Text = " n'existe pas pour ce verbe"
            Exit Sub
        End If
        conjg = ""
        For c = 0 To 2
            ' The first three rows take the participle unchanged, and the following rows add "e",
            ' "s" and "es" for the feminine and plural pronouns.
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & vbCrLf
        Next c
        conjg &= Pronom(3) & vbTab & cond(3) & participe.Text & "e" & vbCrLf
        For c = 4 To 6
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & "s" & vbCrLf
        Next c
        conjg &= Pronom(7) & vbTab & cond(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = conjg
        L = 1
        ' Each search starts just after the previous match, so repeated forms such as the two
        ' "sois   " are found on successive rows rather than twice on the first.
        For Q = 0 To 7
            L = InStr(L + 1, Conjugaison.Text, cond(Q))
            c = cond(Q).Length
            ' InStr is 1-based and Select is 0-based, hence L - 1.
            Conjugaison.Select(L - 1, c)
            Conjugaison.SelectionColor = Color.Blue
        Next Q
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim cond() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim Pronom() As String = {"que je " & vbTab, "que tu " & vbTab, "qu'il, qu'on ", "qu'elle" & vbTab, "que nous ", "que vous ", "qu'ils " & vbTab, "qu'elles " & vbTab}
        Dim c, L, Q As Integer
        Dim conjg As String
        If derniereL = "#" Then
            Conjugaison.Text = " n'existe pas pour ce verbe"
            Exit Sub
        End If
        conjg = ""
        For c = 0 To 2
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & vbCrLf
        Next c
        conjg &= Pronom(3) & vbTab & cond(3) & participe.Text & "e" & vbCrLf
        For c = 4 To 6
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & "s" & vbCrLf
        Next c
        conjg &= Pronom(7) & vbTab & cond(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = conjg
        L = 1
        For Q = 0 To 7
            L = InStr(L + 1, Conjugaison.Text, cond(Q))
            c = cond(Q).Length
            Conjugaison.Select(L - 1, c)
            Conjugaison.SelectionColor = Color.Blue
        Next Q
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim c As Integer
        Dim conjg As String
        Dim Enken(0 To 5) As String
        Dim Pronom(0 To 6) As String
        Dim position As Integer
        ' Padded to width 9, matching the offset of 10 and the length of 9 in the highlighting
        ' loop.
        Enken(0) = "aîtrais  "
        Enken(1) = "aîtrais  "
        Enken(2) = "aîtrait  "
        Enken(3) = "aîtrions "
        Enken(4) = "aîtriez  "
        Enken(5) = "aîtraient"
        ' Conditional pronouns have no "que", but the same elision rule applies through Pronom(6).
        Pronom(0) = "je " & vbTab & vbTab
        Pronom(1) = "tu " & vbTab & vbTab
        Pronom(2) = "il, elle, on "
        Pronom(3) = "nous " & vbTab
        Pronom(4) = "vous " & vbTab
        Pronom(5) = "ils, elles " & vbTab
        Pronom(6) = "j' " & vbTab & vbTab
        conjg = ""
        For c = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And c = 0 Then
                conjg &= Pronom(6) & vbTab & radical.Text & Enken(c) & vbCrLf
            Else
                conjg &= Pronom(c) & vbTab & radical.Text & Enken(c) & vbCrLf
            End If
        Next
        Conjugaison.Text = conjg
        position = 1
        While position <> 0
            position = InStr(position + 1, Conjugaison.Text, vbLf)
            If position = 0 Then
                Exit While
            End If
            Conjugaison.Select(position - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub


    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim cond() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        ' Unlike the subjunctive rows, the non-elided conditional pronouns are padded with tabs so
        ' they line up.
        Dim Pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim c, L, Q As Integer
        Dim conjg As String
        If derniereL = "#" Then
            Conjugaison.Text = " n'existe pas pour ce verbe"
            Exit Sub
        End If
        conjg = ""
        For c = 0 To 2
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & vbCrLf
        Next c
        conjg &= Pronom(3) & vbTab & cond(3) & participe.Text & "e" & vbCrLf
        For c = 4 To 6
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & "s" & vbCrLf
        Next c
        conjg &= Pronom(7) & vbTab & cond(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = conjg
        L = 1
        For Q = 0 To 7
            L = InStr(L + 1, Conjugaison.Text, cond(Q))
            c = cond(Q).Length
            Conjugaison.Select(L - 1, c)
            Conjugaison.SelectionColor = Color.Blue
        Next Q
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim cond() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim Pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim c, L, Q As Integer
        Dim conjg As String
        If derniereL = "#" Then
            Conjugaison.Text = " n'existe pas pour ce verbe"
            Exit Sub
        End If
        conjg = ""
        For c = 0 To 2
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & vbCrLf
        Next c
        conjg &= Pronom(3) & vbTab & cond(3) & participe.Text & "e" & vbCrLf
        For c = 4 To 6
            conjg &= Pronom(c) & vbTab & cond(c) & participe.Text & "s" & vbCrLf
        Next c
        conjg &= Pronom(7) & vbTab & cond(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = conjg
        L = 1
        For Q = 0 To 7
            L = InStr(L + 1, Conjugaison.Text, cond(Q))
            c = cond(Q).Length
            Conjugaison.Select(L - 1, c)
            Conjugaison.SelectionColor = Color.Blue
        Next Q
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer receives the raw entry with any "#" still attached, so the Activated handler
        ' can derive the same state again later.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Taking the last character fails if the item text is empty.
        derniereL = infinitif.Text.Substring(Len(infinitif.Text) - 1, 1)
        If derniereL = "#" Then
            infinitif.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 1)
            ' The radical drops the last five characters of the infinitive after the "#" is
            ' removed. For example, a 9-letter entry keeps its first 4 letters, which then take
            ' endings such as "aisse   ".
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = ""
        Else
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            ' The participle is built from the radical plus "é" and is used by every compound
            ' tense.
            participe.Text = radical.Text & "é"
        End If
        ' premiereL is read from the infinitive after the "#" has been stripped.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeNaitreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the form is activated, the state is rebuilt from the shared Aconjuguer value,
        ' so it matches whatever verb was set elsewhere.
        infinitif.Text = Aconjuguer
        derniereL = infinitif.Text.Substring(Len(infinitif.Text) - 1, 1)
        If derniereL = "#" Then
            infinitif.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 1)
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = ""
        Else
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = radical.Text & "é"
        End If
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The related TroisiemeNaitre form is closed together with this one.
        TroisiemeNaitre.Close()
        Close()
    End Sub
End Class
