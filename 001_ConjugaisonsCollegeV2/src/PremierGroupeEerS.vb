''' <summary>
''' Conjugates a first-group -er verb into the subjunctive and conditional tenses, writing one line
''' per person into the Conjugaison box and colouring each ending or auxiliary. Activated (reading
''' the shared AconjuguerG1) and the Verbes list selection both parse the verb into the class fields
''' and into the infinitif, radical and participe boxes. Each tense button only reads that state, so
''' one of those two handlers must have run first. A trailing "*" on the verb selects être with
''' agreement of the participle, otherwise avoir is used. radi1 holds a stem whose e or é has become
''' è, used where the stem is stressed.
''' </summary>
Public Class PremierGroupeEerS

    ''' <summary>
    ''' Set True when the last "e" of the stem is its next-to-last letter, as in "pes";
    ''' presentC_Click then builds every person on radi1 instead of radical.Text.
    ''' </summary>
    Dim peser As Boolean 'peser est un verbe qui fait d'accord infinitif sans "e"
    ''' <summary>
    ''' Stem for je, tu, il and ils in the present subjunctive, and for the whole present
    ''' conditional when peser is True; for example "céder" gives "cèd".
    ''' </summary>
    Dim radi1 As String             'radical avec ou sans changement de "e" en "è"
    ''' <summary>
    ''' Only the e to è change, for example "peser" gives "pès"; it equals radical.Text when there
    ''' is no match and is copied into radi1 when peser is True.
    ''' </summary>
    Dim radi2 As String             'radical avec ou sans changement de "e" en "è"
    ''' <summary>
    ''' premiereL is the infinitive's first letter and decides the elided j'; derniereL is the raw
    ''' verb's last character, where "*" selects être.
    ''' </summary>
    Dim premiereL, derniereL As String

    ''' <summary>
    ''' Present subjunctive: radi1 for je, tu, il and ils, the plain stem for nous and vous.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim Index As Integer, Conj As String
        ' Endings are padded to four characters so the colouring loop can select a fixed width.
        Dim desine1() As String = {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        ' Index 6 is the elided form, used only for the first person.
        Dim desine2() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}

        'Ecrit dans Conjugaison le present de subjonctif
        Conj = ""
        For Index = 0 To 2
            ' Only lowercase a, e, i, o, u and é trigger elision; any other first letter,
            ' including h or a capital, keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Index = 0 Then
                Conj = Conj & desine2(6) & vbTab & radi1 & desine1(Index) & vbCrLf
            Else
                Conj = Conj & desine2(Index) & vbTab & radi1 & desine1(Index) & vbCrLf
            End If
        Next

        ' For "peser" this gives que nous pesions and que vous pesiez but qu'ils pèsent.
        For Index = 3 To 5
            If Index = 5 Then
                Conj = Conj & desine2(Index) & vbTab & radi1 & desine1(Index) & vbCrLf
            Else
                Conj = Conj & desine2(Index) & vbTab & radical.Text & desine1(Index) & vbCrLf
            End If
        Next
        Conjugaison.Text = Conj

        'Mets en couleur la terminaison
        Index = 1
        ' InStr is 1-based, so for a line feed found at position p, Select(p - 5, 4) covers the
        ' four characters just before it; the search resumes one past p and stops when InStr
        ' returns 0.
        Do While Index <> 0
            Index = InStr(Index + 1, Conjugaison.Text, vbLf)
            If Index = 0 Then Exit Do
            Conjugaison.Select(Index - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Imperfect subjunctive, built on radical.Text for every person with no è change.
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim Index As Integer, Conj As String
        ' Endings are padded to seven characters, matching the Select width of 7 in the colouring
        ' loop.
        Dim desine1() As String = {"asse   ", "asses  ", "ât     ", "assions", "assiez ", "assent "}
        Dim desine2() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}

        'Ecrit dans Conjugaison l'imparfait de subjonctif
        Conj = ""
        For Index = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Index = 0 Then
                Conj = Conj & desine2(6) & vbTab & radical.Text & desine1(Index) & vbCrLf

            Else
                Conj = Conj & desine2(Index) & vbTab & radical.Text & desine1(Index) & vbCrLf
            End If
        Next
        Conjugaison.Text = Conj
        'Mets en couleur la terminaison
        Index = 1
        Do While Index <> 0
            Index = InStr(Index + 1, Conjugaison.Text, vbLf)
            If Index = 0 Then Exit Do
            ' Same scan as in present_Click, but colouring the seven characters before each line
            ' feed.
            Conjugaison.Select(Index - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Past subjunctive: auxiliary form followed by participe.Text, with the auxiliary coloured
    ''' instead of the ending.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim Index As Integer, Debut As Integer, Conj As String
        ' The être forms list il/on and elle separately, and ils and elles separately, so each
        ' line can carry its own participle agreement.
        Dim desine1() As String = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Dim desine2() As String = {"que je 		", "que tu 		", "qu'il, on 		", "qu'elle 		", "que nous 	", "que vous 	", "qu'ils 		", "qu'elles 		"}
        Dim desine3() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim desine4() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        'Ecrit dans Conjugaison le passé de subjonctif
        Conj = ""
        ' Without "*" avoir is used and the participle never agrees. With it, elle adds "e", nous,
        ' vous and ils add "s", and elles adds "es": "arriver*" gives qu'elle soit arrivée and
        ' qu'elles soient arrivées.
        If derniereL <> "*" Then
            For Index = 0 To 5
                Conj = Conj & desine4(Index) & vbTab & desine3(Index) & participe.Text & vbCrLf
            Next
        Else
            For Index = 0 To 2
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & vbCrLf
            Next
            Conj = Conj & desine2(3) & vbTab & desine1(3) & participe.Text & "e" & vbCrLf
            For Index = 4 To 6
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & "s" & vbCrLf
            Next
            Conj = Conj & desine2(7) & vbTab & desine1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conj
        'Mets en couleur la terminaison
        Debut = 1
        If derniereL <> "*" Then
            For Index = 0 To 5
                ' Each search starts one past the previous match, so a repeated form such as "sois
                ' " for je and tu lands on the next line rather than the first hit; Debut - 1
                ' turns InStr's 1-based position into Select's 0-based start.
                Debut = InStr(Debut + 1, Conjugaison.Text, desine3(Index))
                Dim Longueur As Integer = desine3(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For Index = 0 To 7
                Debut = InStr(Debut + 1, Conjugaison.Text, desine1(Index))
                Dim Longueur As Integer = desine1(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Pluperfect subjunctive, with the same layout as Passe_Click but using the imperfect
    ''' subjunctive forms of être and avoir.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Index As Integer, Debut As Integer, Conj As String
        Dim desine1() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim desine2() As String = {"que je 		", "que tu 		", "qu'il, on 		", "qu'elle 		", "que nous 	", "que vous 	", "qu'ils 		", "qu'elles 		"}
        Dim desine3() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim desine4() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        'Ecrit dans Conjugaison le plus que parfait de subjonctif
        Conj = ""
        If derniereL <> "*" Then
            For Index = 0 To 5
                Conj = Conj & desine4(Index) & vbTab & desine3(Index) & participe.Text & vbCrLf

            Next
        Else
            For Index = 0 To 2
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & vbCrLf

            Next
            Conj = Conj & desine2(3) & vbTab & desine1(3) & participe.Text & "e" & vbCrLf
            For Index = 4 To 6
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & "s" & vbCrLf

            Next
            Conj = Conj & desine2(7) & vbTab & desine1(7) & participe.Text & "es" & vbCrLf

        End If
        Conjugaison.Text = Conj

        'Mets en couleur la terminaison
        Debut = 1
        If derniereL <> "*" Then
            For Index = 0 To 5
                ' Searching from Debut + 1 lets the second "fût " or "fussent " be found on the
                ' line after the first.
                Debut = InStr(Debut + 1, Conjugaison.Text, desine3(Index))
                Dim Longueur As Integer = desine3(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For Index = 0 To 7
                Debut = InStr(Debut + 1, Conjugaison.Text, desine1(Index))
                Dim Longueur As Integer = desine1(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Present conditional: the stem plus "er" endings, padded to seven characters for the
    ''' colouring scan.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim Index As Integer, Conj As String
        Dim desine1() As String = {"erais  ", "erais  ", "erait  ", "erions ", "eriez  ", "eraient"}
        Dim desine2() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}

        'Ecrit dans Conjugaison le present de conditionnel
        Conj = ""
        For Index = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Index = 0 Then
                ' When peser is set, every person uses the è stem, so "peser" gives je pèserais;
                ' otherwise the plain stem is used, as in j'aimerais.
                If peser Then
                    Conj = Conj & desine2(6) & vbTab & radi1 & desine1(Index) & vbCrLf
                Else
                    Conj = Conj & desine2(6) & vbTab & radical.Text & desine1(Index) & vbCrLf
                End If
            Else
                If peser Then
                    Conj = Conj & desine2(Index) & vbTab & radi1 & desine1(Index) & vbCrLf
                Else
                    Conj = Conj & desine2(Index) & vbTab & radical.Text & desine1(Index) & vbCrLf
                End If
            End If

        Next
        Conjugaison.Text = Conj
        'Mets en couleur la terminaison
        Index = 1
        ' Colours the seven characters before each line feed, the same way as in imparfait_Click.
        Do While Index <> 0
            Index = InStr(Index + 1, Conjugaison.Text, vbLf)
            If Index = 0 Then Exit Do
            Conjugaison.Select(Index - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    ''' <summary>
    ''' Conditional past, first form: aurais or serais followed by the participle, with no "que" in
    ''' the person labels.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim Index As Integer, Debut As Integer, Conj As String
        Dim desine1() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim desine2() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        Dim desine3() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim desine4() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        'Ecrit dans Conjugaison le passé 1 de conditionnel
        Conj = ""
        If derniereL <> "*" Then
            For Index = 0 To 5
                Conj = Conj & desine4(Index) & vbTab & desine3(Index) & participe.Text & vbCrLf
            Next
        Else
            For Index = 0 To 2
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & vbCrLf
            Next
            ' The agreement rule matches Passe_Click: elle takes "e", the plural persons "s" and
            ' elles "es".
            Conj = Conj & desine2(3) & vbTab & desine1(3) & participe.Text & "e" & vbCrLf
            For Index = 4 To 6
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & "s" & vbCrLf
            Next
            Conj = Conj & desine2(7) & vbTab & desine1(7) & participe.Text & "es" & vbCrLf

        End If
        Conjugaison.Text = Conj
        'Mets en couleur la terminaison
        Debut = 1
        If derniereL <> "*" Then
            For Index = 0 To 5
                ' The search starts past the previous auxiliary so identical forms such as "serait
                ' " for il and elle each get coloured.
                Debut = InStr(Debut + 1, Conjugaison.Text, desine3(Index))
                Dim Longueur As Integer = desine3(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For Index = 0 To 7
                Debut = InStr(Debut + 1, Conjugaison.Text, desine1(Index))
                Dim Longueur As Integer = desine1(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Conditional past, second form: the same eusse/fusse auxiliaries as the pluperfect
    ''' subjunctive, but without "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim Index As Integer, Debut As Integer, Conj As String
        Dim desine1() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim desine2() As String = {"je 		", "tu 		", "il, on 	", "elle 		", "nous 	", "vous 	", "ils 		", "elles 	"}
        Dim desine3() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim desine4() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        'Ecrit dans Conjugaison le passé 2 de conditionnel
        Conj = ""
        If derniereL <> "*" Then
            For Index = 0 To 5
                Conj = Conj & desine4(Index) & vbTab & desine3(Index) & participe.Text & vbCrLf
            Next

        Else
            For Index = 0 To 2
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & vbCrLf
            Next
            Conj = Conj & desine2(3) & vbTab & desine1(3) & participe.Text & "e" & vbCrLf
            For Index = 4 To 6
                Conj = Conj & desine2(Index) & vbTab & desine1(Index) & participe.Text & "s" & vbCrLf
            Next
            Conj = Conj & desine2(7) & vbTab & desine1(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = Conj
        'Mets en couleur la terminaison
        Debut = 1
        If derniereL <> "*" Then
            For Index = 0 To 5
                ' Each auxiliary is looked up after the previous one so that repeated forms are
                ' coloured on successive lines.
                Debut = InStr(Debut + 1, Conjugaison.Text, desine3(Index))
                Dim Longueur As Integer = desine3(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For Index = 0 To 7
                Debut = InStr(Debut + 1, Conjugaison.Text, desine1(Index))
                Dim Longueur As Integer = desine1(Index).Length
                Conjugaison.Select(Debut - 1, Longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Re-parses the verb whenever the list selection changes, refreshing the boxes and fields the
    ''' tense buttons read.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim Verbe As String
        Dim Longueur As Integer
        Verbe = Verbes.SelectedItem.ToString
        ' Storing the selection in AconjuguerG1 makes the next Activated re-parse this same verb.
        AconjuguerG1 = Verbe        ' Verbe à conjuguer
        Longueur = Len(Verbe)
        ' The verb must have at least two letters, plus the "*" when present, or the Substring
        ' calls here and below throw.
        derniereL = Verbe.Substring(Longueur - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Verbe.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Verbe
        End If
        ' Dropping the last two letters removes "er": "peser" gives "pes", and the participle
        ' "pesé".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        'Pour les verbes comme peser dont le radical final contient un "è" 
        'Initialise radi2 qui servira à se différencier de radi1 (qui dépend du radical à l'infinif (idem 29-j'y mettrai)
        Dim VerifE As Integer
        ' For "peser" the last "e" of "pes" is at index 1, which is Length - 2, so radi2 becomes
        ' "pès" and peser is True.
        VerifE = radical.Text.LastIndexOf("e")
        If VerifE = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, VerifE) & "è" & radical.Text.Substring(VerifE + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        ' radi1 is reassigned here only when peser is True.
        If peser Then radi1 = radi2    'radi1 et radi2 dependent chacun d'un radical
    End Sub

    ''' <summary>
    ''' Runs each time the form gains focus, rebuilding all shared state from AconjuguerG1 before
    ''' any tense button is used.
    ''' </summary>
    Private Sub PremierGroupeEerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim DerniereLettre As String
        Dim Verbe As String
        Dim Longueur As Integer
        Verbe = AconjuguerG1        'AconjuguerG1 est déclarée dans ModulePremierGroupe
        Longueur = Len(Verbe)
        derniereL = Verbe.Substring(Longueur - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Verbe.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = Verbe
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        Dim VerifE As Integer
        ' A last é two places from the stem's end, or three places when the stem does not end in
        ' "i", becomes è; And binds tighter than Or, so the "i" test applies only to the
        ' three-place case. "céder" (stem "céd") gives "cèd", and "célébrer" (stem "célébr") gives
        ' "célèbr".
        VerifE = radical.Text.LastIndexOf("é")
        DerniereLettre = radical.Text.Substring(radical.Text.Length - 1)
        If VerifE = radical.Text.Length - 2 Or VerifE = radical.Text.Length - 3 And DerniereLettre <> "i" Then
            radi1 = radical.Text.Substring(0, VerifE) & "è" & radical.Text.Substring(VerifE + 1)
        Else
            radi1 = radical.Text
        End If
        ' The e to è check from the selection handler; when it matches it overrides the é result
        ' in radi1.
        VerifE = radical.Text.LastIndexOf("e")
        If VerifE = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, VerifE) & "è" & radical.Text.Substring(VerifE + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        If peser Then radi1 = radi2    'radi1 et radi2 dependent chacun d'un radical
    End Sub


    ''' <summary>
    ''' Closes the PremierGroupeEer form's default instance as well as this one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeEer.Close()
        Me.Close()
    End Sub
End Class
