''' <summary>
''' Shows French subjunctive and conditional conjugations for a verb by writing one line per person
''' into Conjugaison and then colouring part of each line. Verbes_SelectedIndexChanged and the
''' Activated handler derive infinitif, radical, participe and premiereL, and every click handler
''' reads them, so a verb must be set before a tense is clicked. Simple tenses join radical and a
''' padded ending and colour the ending red. Compound tenses join an auxiliary form and participe
''' and colour the auxiliary blue. Aconjuguer is written on selection and read on activation.
''' </summary>
Public Class TroisiemeFrireS
    ''' <summary>
    ''' First character of the infinitive. A lowercase a, e, i, o, u or é makes the first-person
    ''' line use the elided "j'" subject; any other character, including an uppercase vowel or h,
    ''' keeps "je".
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Endings are space-padded to six characters so the colouring loop below can select a
        ' fixed width before each line feed.
        Dim fin() As String = New String(5) {"ise   ", "ises  ", _
                                             "ise   ", "isions", _
                                             "isiez ", "isent "}
        ' Index 6 is the elided subject, used in place of index 0 only.
        Dim Suj() As String = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, _
                                             "qu'il, elle, on ", "que nous " & vbTab, _
                                             "que vous " & vbTab, "qu'ils, elles " & vbTab, _
                                             "que j' " & vbTab & vbTab}
        Dim li As String
        Dim i As Integer
        Dim a As Integer
        ' The four subjunctive handlers refuse only the exact infinitive "frire"; any other verb
        ' is conjugated.
        If infinitif.Text = "frire" Then
            Conjugaison.Text = "Il n'y a pas de présent du subjonctif pour ce verbe"
            Exit Sub
        End If
        li = ""
        For i = 0 To 5
            ' Elision applies to the first person only, hence the i = 0 test.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                li &= Suj(6) & vbTab & radical.Text & fin(i) & vbCrLf
            Else
                li &= Suj(i) & vbTab & radical.Text & fin(i) & vbCrLf
            End If

        Next i
        Conjugaison.Text = li
        ' Starting at 1 makes the first search begin at position 2; each later search starts just
        ' past the previous line feed, and InStr returns 0 after the last one.
        a = 1
        Do While a
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then Exit Do
            ' a is the 1-based position of the line feed, so the 0-based start a - 7 with length 6
            ' picks the six characters before it, which is the padded ending.
            Conjugaison.Select(a - 7, 6)

            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Padded to seven characters to match the wider Select below; "issions" is already seven.
        Dim fin() As String = New String(5) {"isse   ", "isses  ", _
                                             "ît     ", "issions", _
                                             "issiez ", "issent "}
        Dim Suj() As String = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, _
                                             "qu'il, elle, on ", "que nous " & vbTab, _
                                             "que vous " & vbTab, "qu'ils, elles " & vbTab, _
                                             "que j' " & vbTab & vbTab}
        Dim li As String
        Dim i As Integer
        Dim a As Integer
        If infinitif.Text = "frire" Then
            Conjugaison.Text = "Il n'y a pas d'imparfait du subjonctif pour ce verbe"
            Exit Sub
        End If
        li = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                li &= Suj(6) & vbTab & radical.Text & fin(i) & vbCrLf

            Else
                li &= Suj(i) & vbTab & radical.Text & fin(i) & vbCrLf

            End If

        Next i
        Conjugaison.Text = li
        a = 1
        Do While a
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then Exit Do
            ' Same walk as the present, but seven characters back to fit the longer endings.
            Conjugaison.Select(a - 8, 7)

            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim fin() As String = New String(5) {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No elision choice is needed because every auxiliary starts with a vowel, so index 0 is
        ' always "que j'".
        Dim Suj() As String = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, _
                                             "qu'il, elle, on ", "que nous " & vbTab, _
                                             "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim li As String
        Dim i As Integer
        Dim k As Integer
        Dim a As Integer
        If infinitif.Text = "frire" Then
            Conjugaison.Text = "Il n'y a pas de passé du subjonctif pour ce verbe"
            Exit Sub
        End If
        li = ""
        For i = 0 To 5
            ' The auxiliary comes before the participle here, unlike the simple tenses where the
            ' ending follows the radical.
            li &= Suj(i) & vbTab & fin(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = li
        a = 1
        ' Each auxiliary form is found by text, not by line position; starting past the previous
        ' match keeps repeated forms on their own lines.
        For k = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, fin(k))
            i = fin(k).Length
            ' a - 1 converts InStr's 1-based result to the 0-based Select start; the trailing
            ' space is included in the colour.
            Conjugaison.Select(a - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same auxiliary forms as PasseC2, paired here with "que" subjects.
        Dim fin() As String = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim Suj() As String = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, _
                                             "qu'il, elle, on ", "que nous " & vbTab, _
                                             "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim li As String
        Dim i As Integer
        Dim k As Integer
        Dim a As Integer
        If infinitif.Text = "frire" Then
            Conjugaison.Text = "Il n'y a pas de plus que parfait du subjonctif pour ce verbe"
            Exit Sub
        End If
        li = ""
        For i = 0 To 5
            li &= Suj(i) & vbTab & fin(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = li
        a = 1
        For k = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, fin(k))
            i = fin(k).Length
            Conjugaison.Select(a - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Present conditional: padded to seven characters; "iraient" needs no padding.
        Dim fin() As String = New String(5) {"irais  ", "irais  ", _
                                             "irait  ", "irions ", _
                                             "iriez  ", "iraient"}
        Dim Suj() As String = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                             "il, elle, on ", "nous " & vbTab, _
                                             "vous " & vbTab, "ils, elles " & vbTab, _
                                             "j' " & vbTab & vbTab}
        Dim li As String
        Dim i As Integer
        Dim a As Integer
        ' Unlike the subjunctive handlers, the conditional ones have no "frire" check and always
        ' conjugate.
        li = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                li &= Suj(6) & vbTab & radical.Text & fin(i) & vbCrLf

            Else
                li &= Suj(i) & vbTab & radical.Text & fin(i) & vbCrLf

            End If
        Next i
        Conjugaison.Text = li
        a = 1
        Do While a
            a = InStr(a + 1, Conjugaison.Text, Chr(10))
            If a = 0 Then Exit Do
            ' Seven characters before each line feed, matching the padded conditional endings.
            Conjugaison.Select(a - 8, 7)

            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' "aurais " appears for both je and tu; since each search starts past the previous match,
        ' the second InStr lands on the tu line.
        Dim fin() As String = New String(5) {"aurais ", "aurais ", "aurait ", _
                                             "aurions ", "auriez ", "auraient "}
        Dim Suj() As String = New String(5) {"j' " & vbTab & vbTab, _
                                             "tu " & vbTab & vbTab, _
                                             "il, elle, on ", _
                                             "nous " & vbTab, _
                                             "vous " & vbTab, _
                                             "ils, elles " & vbTab}
        Dim li As String
        Dim i As Integer
        Dim k As Integer
        Dim a As Integer
        li = ""
        For i = 0 To 5
            li &= Suj(i) & vbTab & fin(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = li
        a = 1
        For k = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, fin(k))
            i = fin(k).Length
            Conjugaison.Select(a - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim fin() As String = New String(5) {"eusse ", "eusses ", "eût ", _
                                             "eussions ", "eussiez ", "eussent "}
        ' Subjects have no "que" here, but the auxiliary forms are the same as PlusParfait.
        Dim Suj() As String = New String(5) {"j' " & vbTab & vbTab, _
                                             "tu " & vbTab & vbTab, _
                                               "il, elle, on ", _
                                               "nous " & vbTab, _
                                               "vous " & vbTab, _
                                               "ils, elles " & vbTab}
        Dim li As String
        Dim i As Integer
        Dim k As Integer
        Dim a As Integer
        li = ""
        For i = 0 To 5
            li &= Suj(i) & vbTab & fin(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = li
        a = 1
        For k = 0 To 5
            a = InStr(a + 1, Conjugaison.Text, fin(k))
            i = fin(k).Length
            Conjugaison.Select(a - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' SelectedItem must not be Nothing and the infinitive must have at least three characters,
        ' or the Substring below throws.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last three characters, e.g. "suffire" gives "suff", so the present subjunctive
        ' reads "suffise".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus "it", e.g. "suffit"; the compound tenses use it
        ' unchanged.
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeFrireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the display is rebuilt from Aconjuguer and replaces any
        ' infinitive typed into the box.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes TroisiemeFrire first, then this form.
        TroisiemeFrire.Close()
        Me.Close()
    End Sub
End Class
