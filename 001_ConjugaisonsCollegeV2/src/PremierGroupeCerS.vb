''' <summary>
''' Builds conjugation tables for first-group verbs ending in -cer in the subjunctive and
''' conditional tenses. It writes each table into the Conjugaison box and colors the part of each
''' row that varies. Picking an entry in Verbes, or activating the form, reads the verb from the
''' shared AconjuguerG1 and derives the radical, the participle and an accented stem into the form's
''' fields. Each tense button builds its text only from those fields and participe.Text, so the
''' derivation has to run before a button is used. A trailing "*" on an entry makes the compound
''' tenses use être with agreement endings instead of avoir.
''' </summary>
Public Class PremierGroupeCerS

    ''' <summary>
    ''' Reset to False on each verb change and set to True only when the radical ends in a plain e.
    ''' </summary>
    Dim peser As Boolean
    ''' <summary>
    ''' radi1 holds the radical with a final é or e turned into è: rapiécer gives rapiè and dépecer
    ''' gives dépè. Otherwise it equals the radical.
    ''' </summary>
    Dim radi1, radi2 As String
    ''' <summary>
    ''' The radical exactly as derived, the infinitive minus its last three letters, used where the
    ''' stem keeps its é or e.
    ''' </summary>
    Private radi As String
    ''' <summary>
    ''' premiereL is the infinitive's first letter and chooses the elided pronoun. derniereL is the
    ''' last character of the chosen entry, where "*" selects être for compound tenses.
    ''' </summary>
    Dim premiereL, derniereL As String


    ''' <summary>
    ''' Builds the present subjunctive. The je, tu, il and ils rows use radi1 and the nous and vous
    ''' rows use radi, so rapiécer gives que je rapièce but que nous rapiécions.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim lachaine As String
        'subjonctif
        Dim vosterm() As String = {"ce   ", "ces  ", "ce   ", "cions", "ciez ", "cent "}
        ' Index 6 is the elided first-person form and replaces index 0 only on the first row.
        Dim vostermPronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", _
                                         "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}

        lachaine = ""
        For i = 0 To 2
            ' The elided pronoun is used when the first letter is a, e, i, o, u or é; any other
            ' initial keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                lachaine = lachaine & vostermPronom(6) & vbTab & radi1 & vosterm(i) & vbCrLf
            Else
                lachaine = lachaine & vostermPronom(i) & vbTab & radi1 & vosterm(i) & vbCrLf
            End If
        Next i
        ' nous and vous keep the plain radical, while the ils row, index 5, goes back to the
        ' accented radi1.
        For i = 3 To 5
            If (i = 5) Then
                lachaine = lachaine & vostermPronom(i) & vbTab & radi1 & vosterm(i) & vbCrLf
            Else
                lachaine = lachaine & vostermPronom(i) & vbTab & radi & vosterm(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = lachaine
        ' Starting at 1 makes the loop condition true on entry and the first search begin at
        ' position 2.
        i = 1

        ' Every ending is padded to five characters. With i the 1-based position of a line feed,
        ' Select(i - 6, 5) covers the five characters just before it, which is the ending. The
        ' loop ends when InStr returns 0.
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do ' No more instances in string.
            Conjugaison.Select(i - 6, 5) ' Select the found text.
            Conjugaison.SelectionColor = Color.Red ' Color it red.
        Loop
    End Sub

    ''' <summary>
    ''' Builds the imperfect subjunctive from the plain radical in every row. The endings begin with
    ''' ç so the c stays soft before a, and commencer gives que je commençasse.
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim lachaine As String
        'subjonctif
        Dim vosterm() As String = {"çasse   ", "çasses  ", "çât     ", "çassions", "çassiez ", "çassent "}
        Dim vostermPronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", _
                                         "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}

        lachaine = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                lachaine = lachaine & vostermPronom(6) & vbTab & radi & vosterm(i) & vbCrLf
            Else
                lachaine = lachaine & vostermPronom(i) & vbTab & radi & vosterm(i) & vbCrLf
            End If
        Next i
        Conjugaison.Text = lachaine
        i = 1

        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do ' No more instances in string.
            ' With i at a line feed, this selects the eight characters before it, the padded
            ' ending.
            Conjugaison.Select(i - 9, 8) ' Select the found text.
            Conjugaison.SelectionColor = Color.Red ' Color it red.
        Loop
    End Sub

    ''' <summary>
    ''' Builds the past subjunctive: the auxiliary in the present subjunctive, followed by the
    ''' participle.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim i, j, longSelect As Integer
        Dim lachaine As String
        'subjonctif
        Dim vosTerm11() As String = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Dim vosTerm11Pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " _
                                           & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, _
                                           "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        Dim vosTerm21() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim vosTerm21Pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", _
                                           "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        lachaine = ""
        ' Entries without "*" use avoir, with six rows and an unchanged participle. Marked entries
        ' use être, with eight rows so il/on, elle, ils and elles can each take their own
        ' agreement.
        If derniereL <> "*" Then
            For i = 0 To 5
                lachaine = lachaine & vosTerm21Pronom(i) & vbTab & vosTerm21(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & vbCrLf
            Next i
            ' The être rows add agreement: e for elle, s for nous, vous and ils, and es for elles.
            ' For example, commencer gives qu'elles soient commencées.
            lachaine = lachaine & vosTerm11Pronom(3) & vbTab & vosTerm11(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & "s" & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(7) & vbTab & vosTerm11(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = lachaine
        i = 1
        ' Each auxiliary is searched for from just after the previous match, so a repeated form
        ' such as sois or soit colors the next row rather than the first one. The trailing space
        ' in each auxiliary keeps aie from matching inside aies.
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, vosTerm21(j))
                longSelect = vosTerm21(j).Length
                ' InStr is 1-based, so i - 1 is the 0-based start Select expects. The selection
                ' covers the auxiliary plus its trailing space.
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, vosTerm11(j))
                longSelect = vosTerm11(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Builds the pluperfect subjunctive the same way as Passe_Click, but with the auxiliary in the
    ''' imperfect subjunctive: fusse for être and eusse for avoir.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, j, longSelect As Integer
        Dim lachaine As String
        'subjonctif
        Dim vosTerm11() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim vosTerm11Pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " _
                                           & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, _
                                           "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        Dim vosTerm21() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim vosTerm21Pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", _
                                           "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        lachaine = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                lachaine = lachaine & vosTerm21Pronom(i) & vbTab & vosTerm21(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(3) & vbTab & vosTerm11(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & "s" & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(7) & vbTab & vosTerm11(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = lachaine
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, vosTerm21(j))
                longSelect = vosTerm21(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, vosTerm11(j))
                longSelect = vosTerm11(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Builds the present conditional with radi1 in every row, so dépecer gives je dépècerais and
    ''' nous dépècerions.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim lachaine As String
        'conditionnel présent
        Dim vosterm() As String = {"cerais  ", "cerais  ", "cerait  ", "cerions ", "ceriez  ", "ceraient"}
        Dim vostermPronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on " _
                                           , "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

        lachaine = ""
        For i = 0 To 2
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                lachaine = lachaine & vostermPronom(6) & vbTab & radi1 & vosterm(i) & vbCrLf
            Else
                lachaine = lachaine & vostermPronom(i) & vbTab & radi1 & vosterm(i) & vbCrLf
            End If
        Next i
        ' Unlike the present subjunctive, nous and vous also use the accented radi1 here.
        For i = 3 To 5
            lachaine = lachaine & vostermPronom(i) & vbTab & radi1 & vosterm(i) & vbCrLf
        Next i
        Conjugaison.Text = lachaine
        i = 1

        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do ' No more instances in string.
            Conjugaison.Select(i - 9, 8) ' Select the found text.
            Conjugaison.SelectionColor = Color.Red ' Color it red.
        Loop
    End Sub

    ''' <summary>
    ''' Builds the first past conditional from serais or aurais plus the participle. It uses the
    ''' same être agreement and coloring as the subjunctive handlers, but the pronouns have no que.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim i, j, longSelect As Integer
        Dim lachaine As String
        'conditionnel passé 1
        Dim vosTerm11() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim vosTerm11Pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " _
                                           & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, _
                                           "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' Six rows because avoir takes no agreement, so il, elle and on share a row, as do ils and
        ' elles.
        Dim vosTerm21() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim vosTerm21Pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on " _
                                           , "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        lachaine = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                lachaine = lachaine & vosTerm21Pronom(i) & vbTab & vosTerm21(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(3) & vbTab & vosTerm11(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & "s" & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(7) & vbTab & vosTerm11(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = lachaine
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, vosTerm21(j))
                longSelect = vosTerm21(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, vosTerm11(j))
                longSelect = vosTerm11(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Builds the second past conditional, reusing the pluperfect subjunctive auxiliaries fusse and
    ''' eusse, but the pronouns have no que.
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim i, j, longSelect As Integer
        Dim lachaine As String
        'conditionnel passé 2
        Dim vosTerm11() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim vosTerm11Pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " _
                                           & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, _
                                           "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim vosTerm21() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim vosTerm21Pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on " _
                                           , "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        lachaine = ""
        If derniereL <> "*" Then
            For i = 0 To 5
                lachaine = lachaine & vosTerm21Pronom(i) & vbTab & vosTerm21(i) & participe.Text & vbCrLf
            Next i
        Else
            For i = 0 To 2
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(3) & vbTab & vosTerm11(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                lachaine = lachaine & vosTerm11Pronom(i) & vbTab & vosTerm11(i) & participe.Text & "s" & vbCrLf
            Next i
            lachaine = lachaine & vosTerm11Pronom(7) & vbTab & vosTerm11(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = lachaine
        i = 1
        If derniereL <> "*" Then
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, vosTerm21(j))
                longSelect = vosTerm21(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        Else
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, vosTerm11(j))
                longSelect = vosTerm11(j).Length
                Conjugaison.Select(i - 1, longSelect) ' Select the found text.
                Conjugaison.SelectionColor = Color.Blue ' Color it blue.
            Next j
        End If
    End Sub

    ''' <summary>
    ''' Runs when a verb is picked in Verbes. It trims the entry, stores it in AconjuguerG1 and
    ''' derives every field the tense buttons read.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        'exemple : commencer
        Dim unChaine As String
        ' A one-element array holding a space, so Trim strips only spaces from both ends of the
        ' entry.
        Dim val As Char() = New Char(0) {}
        val(0) = " "c
        unChaine = Verbes.SelectedItem.ToString

        Dim string1 As String = unChaine.Trim(val)
        AconjuguerG1 = string1
        ' The last character chooses the auxiliary, and the "*" is dropped from the infinitive
        ' that is shown.
        derniereL = string1.Substring(Len(string1) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = string1.Substring(0, Len(string1) - 1)
        Else
            infinitif.Text = string1
        End If

        ' Removes the three letters of -cer, so commencer gives the radical commen and the
        ' participle commencé.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cé"
        radi = radical.Text
        premiereL = infinitif.Text.Substring(0, 1)
        peser = False
        ' LastIndexOf equals the last index only when é is the final character of the radical. In
        ' that case radi1 replaces it with è, and rapié becomes rapiè.
        Dim ind As Integer = radical.Text.LastIndexOf("é")
        If ind = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, ind) & "è"
        Else
            radi1 = radical.Text
        End If
        ' A final plain e is also turned into è and sets peser, so dépe becomes dépè. The radical
        ' cannot end in both é and e, so at most one of the two tests changes radi1.
        ind = radical.Text.LastIndexOf("e")
        If ind = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, ind) & "è"
            peser = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the same derivation from AconjuguerG1 each time the form is activated, so a verb set
    ''' elsewhere is loaded without a selection in Verbes. The entry is not trimmed on this path.
    ''' </summary>
    Private Sub PremierGroupeCerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'exemple : commencer
        Dim string1 As String = AconjuguerG1
        derniereL = string1.Substring(Len(string1) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = string1.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = string1
        End If

        ' Like the selection handler, this assumes the infinitive is at least three characters
        ' long and ends in the -cer letters it removes.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "cé"
        radi = radical.Text
        premiereL = infinitif.Text.Substring(0, 1)
        peser = False
        Dim ind As Integer = radical.Text.LastIndexOf("é")
        If ind = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, ind) & "è"
        Else
            radi1 = radical.Text
        End If
        ind = radical.Text.LastIndexOf("e")
        If ind = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, ind) & "è"
            peser = True
        End If
    End Sub

    ''' <summary>
    ''' Closes PremierGroupeCer first and then this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeCer.Close()
        Me.Close()
    End Sub
End Class
