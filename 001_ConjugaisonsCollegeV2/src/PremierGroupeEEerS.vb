''' <summary>
''' Conjugates a French first-group verb into the rich text box Conjugaison, one tense per button,
''' and colors the parts that change. The verb comes from the shared AconjuguerG1 value when the
''' form is activated, or from the Verbes list. Either handler derives the infinitive, the stem, the
''' past participle, the first letter and the accent-shifted stem radi1, and stores them in fields.
''' The tense handlers then read those fields. A trailing "*" on the verb, kept in derniereL,
''' switches the compound tenses from avoir to être, with eight person rows and participle
''' agreement. Simple tenses color their padded endings red, and compound tenses color each
''' auxiliary blue.
''' </summary>
Public Class PremierGroupeEEerS

    ''' <summary>
    ''' True when the stem's second-to-last character is a plain "e" (as in "pes" from "peser"); in
    ''' that case the activation handler copies the "è" form radi2 into radi1.
    ''' </summary>
    Dim peser As Boolean
    ''' <summary>
    ''' radi1 is the stem with its vowel turned into "è" where the rules apply. It is used by the
    ''' present subjunctive (except nous/vous) and by the present conditional. premiereL selects the
    ''' elided "j'" row, and derniereL holds the verb's last character, where "*" means être.
    ''' </summary>
    Dim radi1, radi2, premiereL, derniereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim cpt As Integer
        Dim [to] As String
        Dim S, TSans As String()

        ' Every ending is padded to four characters so the coloring loop can find each one at a
        ' fixed distance before its line break.
        TSans = {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        S = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        [to] = ""

        ' Rows 0 to 2 take radi1. For je, a verb starting with a vowel or "é" uses the elided "que
        ' j'" entry S(6) instead of S(0).
        For cpt = 0 To 2
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                [to] = [to] + S(6) + vbTab + radi1 + TSans(cpt) + vbCrLf
            Else
                [to] = [to] + S(cpt) + vbTab + radi1 + TSans(cpt) + vbCrLf
            End If
        Next cpt

        ' Nous and vous keep the unaccented radical.Text while ils goes back to radi1, so "céder"
        ' gives "cèdent" but "cédions".
        For cpt = 3 To 5
            If cpt = 5 Then
                [to] = [to] + S(cpt) + vbTab + radi1 + TSans(cpt) + vbCrLf
            Else
                [to] = [to] + S(cpt) + vbTab + radical.Text + TSans(cpt) + vbCrLf
            End If
        Next cpt

        Conjugaison.Text = [to]
        cpt = 1
        ' Each pass finds the next LF after the previous one with the 1-based InStr, and stops
        ' when InStr returns 0. The rich text box keeps LF as its only line break, so the four
        ' characters starting at 0-based cpt - 5 are exactly the padded ending.
        Do While (cpt <> 0)
            cpt = InStr(cpt + 1, Conjugaison.Text, vbLf)
            If cpt = 0 Then Exit Do
            Conjugaison.Select(cpt - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim cpt As Integer
        Dim [to] As String
        Dim S, TSans As String()
        ' Imperfect subjunctive endings are padded to seven characters, the length of "assions",
        ' which the Select(cpt - 8, 7) call below depends on.
        TSans = {"asse   ", "asses  ", "ât     ", "assions", "assiez ", "assent "}
        S = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        [to] = ""

        ' All six persons use the plain radical.Text; no grave-accent stem appears in this tense.
        For cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                [to] = [to] + S(6) + vbTab + radical.Text + TSans(cpt) + vbCrLf
            Else
                [to] = [to] + S(cpt) + vbTab + radical.Text + TSans(cpt) + vbCrLf
            End If
        Next cpt
        Conjugaison.Text = [to]
        cpt = 1
        Do While (cpt <> 0)
            cpt = InStr(cpt + 1, Conjugaison.Text, vbLf)
            If cpt = 0 Then Exit Do
            Conjugaison.Select(cpt - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim Tser(), Personnes(), Tav(), S() As String
        Dim cpt, bal, pos, lon As Integer
        Dim [to] As String
        ' The être auxiliaries need eight rows because il/on and elle, and ils and elles, are
        ' listed apart to show agreement. Tav holds the six avoir forms.
        Tser = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Personnes = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab}
        Tav = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' S starts with "que j'" without testing premiereL, since the avoir form it pairs with,
        ' "aie", begins with a vowel.
        S = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        [to] = ""

        ' A verb that ended in "*" is conjugated with être; otherwise it takes avoir and an
        ' invariable participle.
        If (derniereL <> "*") Then
            For cpt = 0 To 5
                [to] = [to] + S(cpt) + vbTab + Tav(cpt) + participe.Text + vbCrLf
            Next cpt
        Else
            For cpt = 0 To 2
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + vbCrLf
            Next cpt
            ' The agreement suffixes are "e" for elle, "s" for nous, vous and ils, and "es" for
            ' elles, so "arriver*" gives "que nous soyons arrivés".
            [to] = [to] + Personnes(3) + vbTab + Tser(3) + participe.Text + "e" + vbCrLf
            For cpt = 4 To 6
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + "s" + vbCrLf
            Next cpt
            [to] = [to] + Personnes(7) + vbTab + Tser(7) + participe.Text + "es" + vbCrLf
        End If

        Conjugaison.Text = [to]
        pos = 1
        ' The upper bound is read once: 5 for the six avoir rows, 7 for the eight être rows. Each
        ' search starts one past the previous match, so the repeated "soit " for il and elle is
        ' found on successive lines.
        For bal = 0 To If(derniereL <> "*", 5, 7)
            If (derniereL <> "*") Then
                pos = InStr(pos + 1, Conjugaison.Text, Tav(bal))
                lon = Tav(bal).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, Tser(bal))
                lon = Tser(bal).Length
            End If
            ' InStr returns a 1-based position while Select takes a 0-based start, hence pos - 1.
            Conjugaison.Select(pos - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next bal
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Tser(), Personnes(), Tav(), S() As String
        Dim cpt, bal, pos, lon As Integer
        Dim [to] As String
        ' Same layout as the past subjunctive, with imperfect-subjunctive auxiliaries. The
        ' duplicate "fût " and "fussent " entries are told apart by the forward search below.
        Tser = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Personnes = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab}
        Tav = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        S = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        [to] = ""

        If (derniereL <> "*") Then
            For cpt = 0 To 5
                [to] = [to] + S(cpt) + vbTab + Tav(cpt) + participe.Text + vbCrLf
            Next cpt
        Else
            For cpt = 0 To 2
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + vbCrLf
            Next cpt
            [to] = [to] + Personnes(3) + vbTab + Tser(3) + participe.Text + "e" + vbCrLf
            For cpt = 4 To 6
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + "s" + vbCrLf
            Next cpt
            [to] = [to] + Personnes(7) + vbTab + Tser(7) + participe.Text + "es" + vbCrLf
        End If

        Conjugaison.Text = [to]
        pos = 1
        For bal = 0 To If(derniereL <> "*", 5, 7)
            If (derniereL <> "*") Then
                pos = InStr(pos + 1, Conjugaison.Text, Tav(bal))
                lon = Tav(bal).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, Tser(bal))
                lon = Tser(bal).Length
            End If
            Conjugaison.Select(pos - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next bal
    End Sub

    Private Sub PremierGroupeEEerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Verbe As String
        ' A trailing "*" marks an être verb; it is kept in derniereL and stripped from the
        ' displayed infinitive.
        Verbe = AconjuguerG1
        derniereL = Verbe.Substring(Len(Verbe) - 1, 1)
        If (derniereL = "*") Then
            infinitif.Text = Verbe.Substring(0, (Len(AconjuguerG1)) - 1)
        Else
            infinitif.Text = Verbe
        End If

        ' Dropping the last two characters gives the stem, and the participle is stem + "é", for
        ' example "aimer" gives "aim" and "aimé".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)

        Dim posG As Integer
        Dim lettre As String
        ' The last "é" becomes "è" when it is the stem's second-to-last character, or its
        ' third-to-last unless the stem ends in "i". So "céder" gives "cèd" and "célébrer" gives
        ' "célèbr".
        posG = radical.Text.LastIndexOf("é")
        lettre = radical.Text.Substring(radical.Text.Length - 1)
        If (posG = radical.Text.Length - 2 Or (posG = radical.Text.Length - 3 And Not (lettre = "i"))) Then

            radi1 = radical.Text.Substring(0, posG) + "è" + radical.Text.Substring(posG + 1)
        Else
            radi1 = radical.Text
        End If

        ' A plain "e" in second-to-last place also becomes "è", so "peser" gives "pès", and that
        ' form then replaces radi1.
        posG = radical.Text.LastIndexOf("e")
        If posG = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, posG) + "è" + radical.Text.Substring(posG + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        If peser = True Then
            radi1 = radi2
        End If
    End Sub

    ''' <summary>
    ''' Only radi1 and derniereL are recomputed here. peser and radi2 keep the values set at the
    ''' last activation.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim posG As Integer
        Dim lettre As String
        ' The chosen item is trimmed of spaces and written back to AconjuguerG1, so the next
        ' Activated event rebuilds every field from this verb.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        AconjuguerG1 = infinitif.Text
        derniereL = infinitif.Text.Substring(Len(infinitif.Text) - 1, 1)
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)

        ' Same é-to-è rule as on activation. The plain-e rule and its override of radi1 are not
        ' applied here.
        posG = radical.Text.LastIndexOf("é")
        lettre = radical.Text.Substring(radical.Text.Length - 1)
        If (posG = radical.Text.Length - 2 Or (posG = radical.Text.Length - 3 And Not (lettre = "i"))) Then
            radi1 = radical.Text.Substring(0, posG) + "è" + radical.Text.Substring(posG + 1)
        Else
            radi1 = radical.Text
        End If
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim cpt As Integer
        Dim [to] As String
        Dim S, TSans As String()

        ' Present conditional endings are padded to seven characters ("eraient"), matching
        ' Select(cpt - 8, 7) below.
        TSans = {"erais  ", "erais  ", "erait  ", "erions ", "eriez  ", "eraient"}
        S = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        [to] = ""

        ' All six persons use radi1, including nous and vous, unlike the present subjunctive.
        For cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                [to] = [to] + S(6) + vbTab + radi1 + TSans(cpt) + vbCrLf

            Else
                [to] = [to] + S(cpt) + vbTab + radi1 + TSans(cpt) + vbCrLf
            End If
        Next cpt

        Conjugaison.Text = [to]
        cpt = 1
        Do While (cpt <> 0)
            cpt = InStr(cpt + 1, Conjugaison.Text, vbLf)
            If cpt = 0 Then Exit Do
            Conjugaison.Select(cpt - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim Tser(), Personnes(), Tav(), S() As String
        Dim cpt, bal, pos, lon As Integer
        Dim [to] As String
        ' Same row scheme as the past subjunctive, with conditional auxiliaries and pronouns
        ' without "que".
        Tser = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Personnes = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Tav = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        S = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        [to] = ""

        If (derniereL <> "*") Then
            For cpt = 0 To 5
                [to] = [to] + S(cpt) + vbTab + Tav(cpt) + participe.Text + vbCrLf
            Next cpt
        Else
            For cpt = 0 To 2
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + vbCrLf
            Next cpt
            [to] = [to] + Personnes(3) + vbTab + Tser(3) + participe.Text + "e" + vbCrLf
            For cpt = 4 To 6
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + "s" + vbCrLf
            Next cpt
            [to] = [to] + Personnes(7) + vbTab + Tser(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = [to]
        pos = 1
        For bal = 0 To If(derniereL <> "*", 5, 7)
            If (derniereL <> "*") Then
                pos = InStr(pos + 1, Conjugaison.Text, Tav(bal))
                lon = Tav(bal).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, Tser(bal))
                lon = Tser(bal).Length
            End If
            Conjugaison.Select(pos - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next bal
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim Tser(), Personnes(), Tav(), S() As String
        Dim cpt, bal, pos, lon As Integer
        Dim [to] As String
        ' This is the second form of the past conditional: the pluperfect's imperfect-subjunctive
        ' auxiliaries with pronouns that lack "que".
        Tser = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Personnes = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Tav = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        S = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        [to] = ""

        If (derniereL <> "*") Then
            For cpt = 0 To 5
                [to] = [to] + S(cpt) + vbTab + Tav(cpt) + participe.Text + vbCrLf
            Next cpt
        Else
            For cpt = 0 To 2
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + vbCrLf
            Next cpt
            [to] = [to] + Personnes(3) + vbTab + Tser(3) + participe.Text + "e" + vbCrLf
            For cpt = 4 To 6
                [to] = [to] + Personnes(cpt) + vbTab + Tser(cpt) + participe.Text + "s" + vbCrLf
            Next cpt
            [to] = [to] + Personnes(7) + vbTab + Tser(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = [to]
        pos = 1
        For bal = 0 To If(derniereL <> "*", 5, 7)
            If (derniereL <> "*") Then
                pos = InStr(pos + 1, Conjugaison.Text, Tav(bal))
                lon = Tav(bal).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, Tser(bal))
                lon = Tser(bal).Length
            End If
            Conjugaison.Select(pos - 1, lon)
            Conjugaison.SelectionColor = Color.Blue
        Next bal
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the default instance of PremierGroupeEEer as well as this form.
        PremierGroupeEEer.Close()
        Me.Close()
    End Sub
End Class
