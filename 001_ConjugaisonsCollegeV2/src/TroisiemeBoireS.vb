''' <summary>
''' Shows a conjugation table for a verb picked from a list, built by joining fixed endings or a
''' fixed auxiliary to a stem, then colors the added part. Verbes_SelectedIndexChanged and the
''' Activated handler both derive the stem, the participle and premiereL from the infinitive, and
''' every tense button reads those three, so one of these handlers must run before any button. The
''' simple tenses append padded endings to radical.Text and color them red by counting back from
''' each line break. The compound tenses put an auxiliary before participe.Text and find it again by
''' search to color it blue. The infinitive also passes through Aconjuguer, which the Activated
''' handler reads back.
''' </summary>
Public Class TroisiemeBoireS

    ''' <summary>
    ''' Set whenever the verb changes or the form is activated; the simple-tense buttons compare it
    ''' with a vowel list to choose the elided pronoun.
    ''' </summary>
    Private premiereL As String      'première lettre du verbe à conjuguer

    Private Sub present_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles present.Click
        Dim phrase1(5) As String
        Dim Txt As String
        Dim CptC As Integer
        Dim P1 As Integer
        Dim pro1(5), pro2(6) As String

        ' Endings are padded with spaces to six characters so each one has the same width, which
        ' the fixed offsets in the coloring loop rely on.
        pro1 = {"oive  ", "oives ", "oive  ", "uvions", "uviez ", "oivent"}
        ' Index 6 holds the elided pronoun, used only for the first row before a vowel.
        pro2 = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}

        Txt = ""
        CptC = 0
        While CptC <= 5
            ' When the infinitive starts with a vowel or é, row 0 takes pro2(6) instead of
            ' pro2(0); the other rows always use their own pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And CptC = 0 Then
                phrase1(CptC) = pro2(6) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            Else
                phrase1(CptC) = pro2(CptC) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            End If
            Txt = Txt + phrase1(CptC)
            CptC = CptC + 1
        End While
        Conjugaison.Text = Txt
        P1 = 1
        ' For boire the stem is b, so line one reads que je, three tabs, b, then oive plus two
        ' spaces and a break. Its LF is at 1-based position 18, so Select(11, 6) covers exactly
        ' the six-character ending. This assumes each line break is a single LF, as a RichTextBox
        ' stores it. Each search starts at P1 + 1, which moves to the next line until InStr
        ' returns 0.
        While P1 <> 0
            P1 = InStr(P1 + 1, Conjugaison.Text, vbLf)
            If P1 = 0 Then Exit While
            Conjugaison.Select(P1 - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim phrase1(5) As String
        Dim Txt As String
        Dim CptC As Integer
        Dim P1 As Integer
        Dim pro1(5), pro2(6) As String

        ' Endings here are padded to seven characters, matching the Select(P1 - 8, 7) below.
        pro1 = {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        pro2 = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}

        Txt = ""
        CptC = 0
        While CptC <= 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And CptC = 0 Then
                phrase1(CptC) = pro2(6) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            Else
                phrase1(CptC) = pro2(CptC) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            End If
            Txt = Txt + phrase1(CptC)
            CptC = CptC + 1
        End While
        Conjugaison.Text = Txt
        P1 = 1
        While P1 <> 0
            P1 = InStr(P1 + 1, Conjugaison.Text, vbLf)
            If P1 = 0 Then Exit While
            Conjugaison.Select(P1 - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Passe.Click

        Dim pre3(5), pro2(5) As String

        Dim cp, CptC As Integer
        Dim P1 As Integer
        Dim phrase2 As String

        ' The trailing space keeps aie from matching inside aies during the search below.
        pre3 = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No elided variant is needed, since row 0 already starts with que j'.
        pro2 = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}

        phrase2 = ""
        For CptC = 0 To 5
            phrase2 = phrase2 + pro2(CptC) + vbTab + pre3(CptC) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = phrase2

        P1 = 1
        ' InStr is 1-based, so P1 - 1 gives the 0-based Select start. Each search begins one past
        ' the previous match, so the auxiliaries are found in row order.
        For CptC = 0 To 5
            P1 = InStr(P1 + 1, Conjugaison.Text, pre3(CptC))
            cp = pre3(CptC).Length
            Conjugaison.Select(P1 - 1, cp)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim pre3(5), pro2(5) As String

        Dim cp, CptC As Integer
        Dim P1 As Integer
        Dim phrase2 As String

        pre3 = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        pro2 = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}

        phrase2 = ""
        For CptC = 0 To 5
            phrase2 = phrase2 + pro2(CptC) + vbTab + pre3(CptC) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = phrase2

        P1 = 1
        For CptC = 0 To 5
            P1 = InStr(P1 + 1, Conjugaison.Text, pre3(CptC))
            cp = pre3(CptC).Length
            Conjugaison.Select(P1 - 1, cp)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim phrase1(5) As String
        Dim Txt As String
        Dim CptC As Integer
        Dim P1 As Integer
        Dim pro1(5), pro2(6) As String

        ' Padded to eight characters to match the Select(P1 - 9, 8) below; these pronouns carry no
        ' que.
        pro1 = {"oirais  ", "oirais  ", "oirait  ", "oirions ", "oiriez  ", "oiraient"}
        pro2 = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}

        Txt = ""

        For CptC = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And CptC = 0 Then
                phrase1(CptC) = pro2(6) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            Else
                phrase1(CptC) = pro2(CptC) + vbTab + radical.Text + pro1(CptC) + vbCrLf
            End If
            Txt = Txt + phrase1(CptC)
        Next
        Conjugaison.Text = Txt
        P1 = 1
        While P1 <> 0
            P1 = InStr(P1 + 1, Conjugaison.Text, vbLf)
            If P1 = 0 Then Exit While
            Conjugaison.Select(P1 - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim pre3(5), pro2(5) As String

        Dim cp, CptC As Integer
        Dim P1 As Integer
        Dim phrase2 As String

        pre3 = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        pro2 = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        phrase2 = ""
        For CptC = 0 To 5
            phrase2 = phrase2 + pro2(CptC) + vbTab + pre3(CptC) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = phrase2

        P1 = 1
        For CptC = 0 To 5
            ' Rows 0 and 1 both use aurais, so starting past the previous match is what makes the
            ' second search land on row 1 rather than row 0 again.
            P1 = InStr(P1 + 1, Conjugaison.Text, pre3(CptC))
            cp = pre3(CptC).Length
            Conjugaison.Select(P1 - 1, cp)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC2.Click

        Dim pre3(5), pro2(5) As String

        Dim cp, CptC As Integer
        Dim P1 As Integer
        Dim phrase2 As String

        ' Same auxiliaries as PlusParfait_Click, but with pronouns that lack que.
        pre3 = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        pro2 = {"j' " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        phrase2 = ""
        For CptC = 0 To 5
            phrase2 = phrase2 + pro2(CptC) + vbTab + pre3(CptC) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = phrase2

        P1 = 1
        For CptC = 0 To 5
            P1 = InStr(P1 + 1, Conjugaison.Text, pre3(CptC))
            cp = pre3(CptC).Length
            Conjugaison.Select(P1 - 1, cp)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Kept in Aconjuguer so the Activated handler can restore the same verb.
        Aconjuguer = infinitif.Text

        ' The last four characters are dropped, so boire gives b and the participle becomes bu. An
        ' infinitive shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeBoireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilds from Aconjuguer the same three values the selection handler sets, each time the
        ' form becomes active.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeBoire form as well as this one.
        TroisiemeBoire.Close()
        Me.Close()
    End Sub

End Class
