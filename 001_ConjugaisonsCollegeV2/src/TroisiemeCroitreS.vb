''' <summary>
''' Builds conjugation tables for verbs of the croître type in a rich text box, with one button per
''' tense. Selecting a verb in the list, or activating the window, reads the chosen name from the
''' list item or from the shared Aconjuguer value and splits it into the end marker, the first
''' letter, and the radical and participle boxes. Every button handler reads those fields, so they
''' must be filled before any tense button is clicked. Simple tenses append fixed-width endings to
''' the radical and paint them red. Compound tenses join an avoir or être auxiliary to the
''' participle and paint the auxiliary blue, with a trailing asterisk on the item selecting être and
''' participle agreement.
''' </summary>
Public Class TroisiemeCroitreS

    ''' <summary>
    ''' First character of the infinitif; a vowel (a, e, i, o, u or é) makes the first singular line
    ''' of the simple tenses use the elided subject "j'".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the selected item; "*" means the compound tenses use être with an agreeing
    ''' participle, anything else means avoir.
    ''' </summary>
    Dim derniereL As String

    ''' <summary>
    ''' Builds the six present-subjunctive lines as subject, tab, radical and ending, then colours
    ''' each ending. For "accroître", premiereL is "a", so line one reads "que j' " plus tabs,
    ''' "accr" and "oisse   ".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim sujet As String
        sujet = ""
        Dim i As Integer
        ' Index 6 holds the elided first-person subject, used in place of index 0 when the verb
        ' starts with a vowel.
        Dim TersujetC() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        ' Every ending is padded to exactly eight characters, because the colouring loop below
        ' selects a fixed eight characters before each line break; an ending of another width
        ' would put the colour in the wrong place.
        Dim TerminaisonC() As String = {"oisse   ", "oisses  ", "oisse   ", "oissions", "oissiez ", "oissent "}

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                sujet = sujet + TersujetC(6) + Chr(9) + radical.Text + TerminaisonC(i) + Chr(13) + Chr(10)
            Else
                sujet = sujet + TersujetC(i) + Chr(9) + radical.Text + TerminaisonC(i) + Chr(13) + Chr(10)
            End If
        Next i
        Conjugaison.Text = sujet
        i = 1
        ' Walks the line feeds one by one: InStr is 1-based, searching from i + 1 skips the break
        ' just found, and it returns 0 after the last line, which ends the loop.
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            ' The rich text box hands its text back with each line break as a single line feed, so
            ' a feed at 1-based position i sits at 0-based i - 1 and the ending fills i - 9 to i -
            ' 2. For a feed found at i = 30, the selection covers 0-based positions 21 to 28.
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red 'Rouge car irrégulier
        Loop

    End Sub

    ''' <summary>
    ''' Same layout as the present handler, using the imperfect-subjunctive endings, each padded to
    ''' seven characters, so the colouring selects seven characters starting at i - 8 before each
    ''' line feed.
    ''' </summary>
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim sujet As String
        sujet = ""
        Dim i As Integer
        Dim PartSujetC() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim TerminaisonSujetC() As String = {"ûsse   ", "ûsses  ", "ût     ", "ûssions", "ûssiez ", "ûssent "}

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                sujet = sujet + PartSujetC(6) + Chr(9) + radical.Text + TerminaisonSujetC(i) + Chr(13) + Chr(10)
            Else
                sujet = sujet + PartSujetC(i) + Chr(9) + radical.Text + TerminaisonSujetC(i) + Chr(13) + Chr(10)
            End If
        Next i
        Conjugaison.Text = sujet
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red 'Rouge car irrégulier
        Loop

    End Sub

    ''' <summary>
    ''' Builds a compound tense. With avoir it writes six lines of subject, tab, auxiliary form and
    ''' participle; with être it writes eight lines, so that il/on, elle, ils and elles can agree
    ''' separately. Each auxiliary form is then painted blue.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click

        Dim sujet As String
        ' Entries 2 and 3, and 6 and 7, repeat the same form because the être layout has two
        ' third-person lines in both singular and plural; the colour search below depends on this
        ' one-to-one order with the eight subjects.
        Dim EtreVerbe() As String = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Dim s As Integer
        Dim TerminaisonVerbeH() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim i As Integer
        Dim TerminaisonSujetH() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        ' Subjects for the être layout; entries 3 and 7 are the feminine lines whose participle
        ' receives "e" and "es".
        Dim TerminaisonSujetE() As String = {"que je 		", "que tu 		", "qu'il, on 		", "qu'elle 		", "que nous 	", "que vous 	", "qu'ils 		", "qu'elles 		"}
        sujet = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                sujet = sujet + TerminaisonSujetH(i) + Chr(9) + TerminaisonVerbeH(i) + participe.Text + Chr(13) + Chr(10)
            Next
        Else
            For i = 0 To 2
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            ' Participle agreement: elle adds "e", entries 4 to 6 (nous, vous, ils) add "s", and
            ' elles adds "es", while je, tu, il and on keep the bare participle. For example,
            ' "accru" becomes "accrue", "accrus" and "accrues".
            sujet = sujet + TerminaisonSujetE(3) + Chr(9) + EtreVerbe(3) + participe.Text + "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + "s" + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(7) + Chr(9) + EtreVerbe(7) + participe.Text + "es" + Chr(13) + Chr(10)

        End If
        Conjugaison.Text = sujet
        i = 1

        ' Each auxiliary form is searched for starting just after the previous match, so a
        ' repeated form such as the second "soit " finds the next line instead of the first one
        ' again.
        If derniereL <> "*" Then
            For z = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, TerminaisonVerbeH(z))
                s = TerminaisonVerbeH(z).Length
                ' InStr returns a 1-based position while Select takes a 0-based start, hence i -
                ' 1; the length is the form's own length, including its trailing space.
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For z = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, EtreVerbe(z))
                s = EtreVerbe(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same construction as the previous handler, but with the imperfect-subjunctive forms of avoir
    ''' and être as auxiliary.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim sujet As String
        Dim EtreVerbe() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim s As Integer
        Dim TerminaisonVerbeH() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim i As Integer
        Dim TerminaisonSujetH() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim TerminaisonSujetE() As String = {"que je 		", "que tu 		", "qu'il, on 		", "qu'elle 		", "que nous 	", "que vous 	", "qu'ils 		", "qu'elles 		"}
        sujet = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                sujet = sujet + TerminaisonSujetH(i) + Chr(9) + TerminaisonVerbeH(i) + participe.Text + Chr(13) + Chr(10)
            Next
        Else
            For i = 0 To 2
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(3) + Chr(9) + EtreVerbe(3) + participe.Text + "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + "s" + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(7) + Chr(9) + EtreVerbe(7) + participe.Text + "es" + Chr(13) + Chr(10)

        End If
        Conjugaison.Text = sujet
        i = 1
        If derniereL <> "*" Then
            For z = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, TerminaisonVerbeH(z))
                s = TerminaisonVerbeH(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For z = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, EtreVerbe(z))
                s = EtreVerbe(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes present-conditional lines without "que". The endings are padded to nine characters,
    ''' so the colouring selects nine characters starting at i - 10 before each line feed.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim sujet As String
        sujet = ""
        Dim i As Integer
        Dim TerminaisonSujetC() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        ' The width of nine matches the longest ending, "oîtraient", which carries no padding.
        Dim TerminaisonVerbeC() As String = {"oîtrais  ", "oîtrais  ", "oîtrait  ", "oîtrions ", "oîtriez  ", "oîtraient"}

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                sujet = sujet + TerminaisonSujetC(6) + Chr(9) + radical.Text + TerminaisonVerbeC(i) + Chr(13) + Chr(10)
            Else
                sujet = sujet + TerminaisonSujetC(i) + Chr(9) + radical.Text + TerminaisonVerbeC(i) + Chr(13) + Chr(10)
            End If
        Next i
        Conjugaison.Text = sujet
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red 'Rouge car irrégulier
        Loop
    End Sub

    ''' <summary>
    ''' Compound tense built with the conditional forms of avoir and être. It uses the same
    ''' avoir/être split, agreement and blue colouring as the subjunctive compound tenses, but with
    ''' subjects that have no "que".
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click

        Dim sujet As String
        Dim EtreVerbe() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim s As Integer
        Dim TerminaisonVerbeH() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim i As Integer
        Dim TerminaisonSujetH() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim TerminaisonSujetE() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        sujet = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                sujet = sujet + TerminaisonSujetH(i) + Chr(9) + TerminaisonVerbeH(i) + participe.Text + Chr(13) + Chr(10)
            Next
        Else
            For i = 0 To 2
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(3) + Chr(9) + EtreVerbe(3) + participe.Text + "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + "s" + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(7) + Chr(9) + EtreVerbe(7) + participe.Text + "es" + Chr(13) + Chr(10)

        End If
        Conjugaison.Text = sujet
        i = 1
        If derniereL <> "*" Then
            For z = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, TerminaisonVerbeH(z))
                s = TerminaisonVerbeH(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For z = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, EtreVerbe(z))
                s = EtreVerbe(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Uses the same subjects as the previous handler, combined with the imperfect-subjunctive
    ''' auxiliaries; otherwise it is built exactly like the pluperfect-subjunctive handler.
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click

        Dim sujet As String
        Dim EtreVerbe() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim s As Integer
        Dim TerminaisonVerbeH() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim i As Integer
        Dim TerminaisonSujetH() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim TerminaisonSujetE() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        sujet = ""

        If derniereL <> "*" Then
            For i = 0 To 5
                sujet = sujet + TerminaisonSujetH(i) + Chr(9) + TerminaisonVerbeH(i) + participe.Text + Chr(13) + Chr(10)
            Next
        Else
            For i = 0 To 2
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(3) + Chr(9) + EtreVerbe(3) + participe.Text + "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                sujet = sujet + TerminaisonSujetE(i) + Chr(9) + EtreVerbe(i) + participe.Text + "s" + Chr(13) + Chr(10)
            Next
            sujet = sujet + TerminaisonSujetE(7) + Chr(9) + EtreVerbe(7) + participe.Text + "es" + Chr(13) + Chr(10)

        End If
        Conjugaison.Text = sujet
        i = 1
        If derniereL <> "*" Then
            For z = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, TerminaisonVerbeH(z))
                s = TerminaisonVerbeH(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For z = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, EtreVerbe(z))
                s = EtreVerbe(z).Length
                Conjugaison.Select(i - 1, s)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the shared fields from the newly selected item and stores it in Aconjuguer, which
    ''' the Activated handler reads each time the window is activated.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        Dim Verbe As String
        Verbe = Verbes.SelectedItem.ToString()
        Aconjuguer = Verbe
        ' Taken before the marker is removed, because it decides the auxiliary.
        derniereL = Verbe.Substring(Len(Verbe) - 1, 1)

        If derniereL = "*" Then
            ' For an item such as "croître*", only the final asterisk is removed.
            infinitif.Text = Verbe.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Verbe
        End If
        ' Drops the five-character ending "oître": "croître" (7 characters) gives radical "cr",
        ' and "accroître" gives "accr". The infinitif needs at least five characters, otherwise
        ' Substring gets a negative length and throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' Only croître and recroître take the circumflex participle ("crû", "recrû"); every other
        ' verb gets a plain "u", as in "accru".
        participe.Text = radical.Text + If(infinitif.Text = "croître" Or infinitif.Text = "recroître", "û", "u")
        ' Read by the simple-tense handlers to choose the elided "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Repeats the selection logic using Aconjuguer, so the fields and boxes are filled whenever
    ''' the window is activated, even if nothing has been picked in the list. Aconjuguer must hold a
    ''' non-empty string here, since its last character is read.
    ''' </summary>
    Private Sub TroisiemeCroitreS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim Verbe As String
        Verbe = Aconjuguer
        derniereL = Verbe.Substring(Len(Verbe) - 1, 1)

        If derniereL = "*" Then
            infinitif.Text = Verbe.Substring(0, Aconjuguer.Length - 1)
        Else
            infinitif.Text = Verbe
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text + If(infinitif.Text = "croître" Or infinitif.Text = "recroître", "û", "u")
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    ''' <summary>
    ''' Closes the TroisiemeCroitre window first and then this one, so a single button dismisses
    ''' both.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Ferme la fenètre de conjugaison du troisième groupe :
        TroisiemeCroitre.Close()
        Me.Close()
    End Sub
End Class
