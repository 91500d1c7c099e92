''' <summary>
''' Shows French conjugation tables for a second-group verb in the subjunctive and conditional
''' tenses, with one button per tense, and writes each table into the Conjugaison rich text box.
''' Each time the form becomes active, it reads the verb from AconjuguerG2 and strips a trailing
''' "*", which marks a pronominal verb. From that it fills the infinitive, the stem (the infinitive
''' minus its last two letters) and the participle (the stem plus "i"), and it keeps the first
''' letter and the last character in fields. Simple tenses add a fixed ending to the stem and colour
''' each ending red. Compound tenses pair an auxiliary form with the participle, use the "être"
''' forms with agreement for pronominal verbs, and colour the auxiliary blue; every click handler
''' relies on the values the Activated handler set.
''' </summary>
Public Class DeuxiemeGroupeNS
    '########################################################################################################################
    '						SUBJONCTIF PRESENT
    '########################################################################################################################
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the verb as passed in. "*" marks a pronominal verb and switches every
    ''' compound tense to the eight-row "être" table with participle agreement.
    ''' </summary>
    Dim derniereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim previous As String
        Dim sujPro As String()
        Dim terminaisonAppliquer As String()

        ' Each ending is padded with spaces to exactly seven characters, because the colouring
        ' loop below always highlights seven characters before each line break.
        terminaisonAppliquer = {"isse   ", "isses  ", "isse   ", "issions", "issiez ", "issent "}
        ' Subjects are padded with tabs so the stems line up in one column. Index 6 is the elided
        ' form, and only the first row can use it.
        sujPro = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), _
                  "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        previous = ""
        For i = 0 To 5

            ' Only row 0 can elide. For "finir" the first letter is f, so "que je" stays; a verb
            ' whose first letter is in the list gets "que j'" instead.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                previous = previous + sujPro(6) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            Else
                previous = previous + sujPro(i) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            End If
        Next

        Conjugaison.Text = previous
        ' i holds 1-based InStr positions, so the first search starts at character 2.
        i = 1
        While (i <> 0)
            ' Each line break found marks the end of one row, and the ending sits just before it.
            ' The offsets assume the rich text box keeps each CR LF as a single LF. Example with
            ' stem "fin": the subject and tabs take 10 characters, the stem 3 and the ending 7, so
            ' the LF is at 1-based 21 and Select(13, 7) covers 0-based 13 to 19, exactly the
            ' ending.
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            ' InStr returns 0 once no further line break exists. Leaving here stops Select from
            ' running with a negative start before the While test is checked again.
            If (i = 0) Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '########################################################################################################################
    '						SUBJONCTIF IMPARFAIT
    '########################################################################################################################

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim previous As String
        Dim sujPro As String()
        Dim terminaisonAppliquer As String()


        ' Same layout and red colouring as the present. Only the third-person singular ending
        ' differs, and it is still padded to seven characters so the fixed-width highlight lands
        ' on it.
        terminaisonAppliquer = {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        sujPro = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), _
                  "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        previous = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                previous = previous + sujPro(6) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            Else
                previous = previous + sujPro(i) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            End If
        Next

        Conjugaison.Text = previous
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If (i = 0) Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    '########################################################################################################################
    '						SUBJONCTIF PASSE
    '########################################################################################################################
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim i As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim conjugaisonEcrire As String
        Dim terminaisonAuxiliaire As String()
        Dim terminaisonVerbe As String()
        Dim sujPro As String()
        Dim independantSubjonctif As String()

        ' Eight "être" forms, one per entry of sujPro below. The third persons are split into
        ' masculine and feminine rows so the participle can agree in gender; the repeated forms
        ' sit on adjacent rows.
        terminaisonVerbe = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        sujPro = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), _
                "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        ' Six "avoir" forms, paired index for index with independantSubjonctif, used for
        ' non-pronominal verbs.
        terminaisonAuxiliaire = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        independantSubjonctif = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), _
                 "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        conjugaisonEcrire = ""

        ' Six rows of subject, tab, auxiliary and participle. With stem "fin" the first row reads
        ' "que j'", then the tabs, then "aie fini".
        If (derniereL <> "*") Then 'verbe non pronominal
            For i = 0 To 5
                conjugaisonEcrire = conjugaisonEcrire + independantSubjonctif(i) + Chr(9) + terminaisonAuxiliaire(i) + participe.Text + Chr(13) + Chr(10)
            Next

        Else
            ' Rows 0 to 2 keep the bare participle. Row 3 (qu'elle) adds "e", rows 4 to 6 add "s",
            ' and row 7 (qu'elles) adds "es", giving for example "soient finies". Because + binds
            ' tighter than &, the mixed operators still join into the same text.
            For i = 0 To 2
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(3) + Chr(9) + terminaisonVerbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(7) + Chr(9) + terminaisonVerbe(7) + participe.Text & "es" + Chr(13) + Chr(10)
        End If

        Conjugaison.Text = conjugaisonEcrire
        'commande color
        position = 1
        If (derniereL <> "*") Then
            For i = 0 To 5 'verbe non pronominal
                ' Each form is searched from one character past the previous match, so repeated
                ' forms such as the two "sois " rows are found one after the other. The 1-based
                ' InStr result minus one gives the 0-based start for Select, and the highlighted
                ' length includes the trailing space. Each form must appear in the text in array
                ' order.
                position = InStr(position + 1, Conjugaison.Text, terminaisonAuxiliaire(i))
                longueur = Len(terminaisonAuxiliaire(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7 'verbe pronominal
                ' Eight searches, one per row of the pronominal table, in the same order as
                ' terminaisonVerbe.
                position = InStr(position + 1, Conjugaison.Text, terminaisonVerbe(i))
                longueur = Len(terminaisonVerbe(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub
    '########################################################################################################################
    '						SUBJONCTIF PLUSQUEPARFAIT
    '########################################################################################################################
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim conjugaisonEcrire As String
        Dim terminaisonAuxiliaire As String()
        Dim terminaisonVerbe As String()
        Dim sujPro As String()
        Dim independantSubjonctif As String()

        ' Same construction and blue colouring as the past subjunctive, but built on the imperfect
        ' subjunctive of "être" and "avoir".
        terminaisonVerbe = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        sujPro = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), _
                "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}

        ' The trailing space keeps "eusse " from matching the start of "eusses " during the colour
        ' search.
        terminaisonAuxiliaire = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        independantSubjonctif = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), _
                 "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        conjugaisonEcrire = ""

        ' Six rows built from the "avoir" forms. Otherwise the verb is pronominal, and the eight
        ' "être" rows below add the same agreement suffixes as the past subjunctive.
        If (derniereL <> "*") Then 'verbe non pronominal
            For i = 0 To 5
                conjugaisonEcrire = conjugaisonEcrire + independantSubjonctif(i) + Chr(9) + terminaisonAuxiliaire(i) + participe.Text + Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(3) + Chr(9) + terminaisonVerbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(7) + Chr(9) + terminaisonVerbe(7) + participe.Text & "es" + Chr(13) + Chr(10)
        End If

        Conjugaison.Text = conjugaisonEcrire
        'commande color
        position = 1
        If (derniereL <> "*") Then
            For i = 0 To 5 'verbe non pronominal
                position = InStr(position + 1, Conjugaison.Text, terminaisonAuxiliaire(i))
                longueur = Len(terminaisonAuxiliaire(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7 'verbe pronominal
                position = InStr(position + 1, Conjugaison.Text, terminaisonVerbe(i))
                longueur = Len(terminaisonVerbe(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    '########################################################################################################################
    '						CONDITIONNEL PRESENT
    '########################################################################################################################
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim previous As String
        Dim sujPro As String()
        Dim terminaisonAppliquer As String()

        ' Conditional present endings, each padded to seven characters. "iraient" fills the width
        ' exactly, so the same fixed seven-character red highlight before each line break still
        ' fits.
        terminaisonAppliquer = {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        ' Subjects without "que". Index 6, "j'", replaces "je" on the first row when the verb
        ' starts with a listed vowel.
        sujPro = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
                  "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
        previous = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                previous = previous + sujPro(6) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            Else
                previous = previous + sujPro(i) + Chr(9) + radical.Text + terminaisonAppliquer(i) + Chr(13) + Chr(10)
            End If
        Next

        Conjugaison.Text = previous
        ' Same scan as the subjunctive present: each LF found gives the row end, and the seven
        ' characters before it are the ending.
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If (i = 0) Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '########################################################################################################################
    '						CONDITIONNEL PASSE 1
    '########################################################################################################################
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim i As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim conjugaisonEcrire As String
        Dim terminaisonAuxiliaire As String()
        Dim terminaisonVerbe As String()
        Dim sujPro As String()
        Dim independantSubjonctif As String()

        ' Conditional "être" forms for pronominal verbs. Here sujPro and independantSubjonctif
        ' hold plain subjects without "que".
        terminaisonVerbe = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        sujPro = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), _
                "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}

        ' Conditional "avoir" forms, paired index for index with the six plain subjects below.
        terminaisonAuxiliaire = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        independantSubjonctif = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
                 "vous " & Chr(9), "ils, elles " & Chr(9)}
        conjugaisonEcrire = ""

        If (derniereL <> "*") Then 'verbe non pronominal
            For i = 0 To 5
                conjugaisonEcrire = conjugaisonEcrire + independantSubjonctif(i) + Chr(9) + terminaisonAuxiliaire(i) + participe.Text + Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(3) + Chr(9) + terminaisonVerbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(7) + Chr(9) + terminaisonVerbe(7) + participe.Text & "es" + Chr(13) + Chr(10)
        End If

        Conjugaison.Text = conjugaisonEcrire
        'commande color
        position = 1
        If (derniereL <> "*") Then
            For i = 0 To 5 'verbe non pronominal
                ' The sequential search from just past the previous match also separates the two
                ' identical "aurais " rows.
                position = InStr(position + 1, Conjugaison.Text, terminaisonAuxiliaire(i))
                longueur = Len(terminaisonAuxiliaire(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7 'verbe pronominal
                ' Eight searches in array order; the two "serais " rows and the two "serait " rows
                ' are each matched one after the other.
                position = InStr(position + 1, Conjugaison.Text, terminaisonVerbe(i))
                longueur = Len(terminaisonVerbe(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    '########################################################################################################################
    '						CONDITIONNEL PASSE 2
    '########################################################################################################################
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim i As Integer
        Dim longueur As Integer
        Dim position As Integer
        Dim conjugaisonEcrire As String
        Dim terminaisonAuxiliaire As String()
        Dim terminaisonVerbe As String()
        Dim sujPro As String()
        Dim independantSubjonctif As String()

        ' Same "fusse" and "eusse" forms as the pluperfect subjunctive, but with the plain
        ' subjects used by the conditional.
        terminaisonVerbe = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        sujPro = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), _
                "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}

        terminaisonAuxiliaire = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        independantSubjonctif = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), _
                 "vous " & Chr(9), "ils, elles " & Chr(9)}
        conjugaisonEcrire = ""

        ' Non-pronominal rows use the "eusse" forms. The pronominal branch adds "e", "s" or "es"
        ' to the participle exactly as in the other compound tenses.
        If (derniereL <> "*") Then 'verbe non pronominal
            For i = 0 To 5
                conjugaisonEcrire = conjugaisonEcrire + independantSubjonctif(i) + Chr(9) + terminaisonAuxiliaire(i) + participe.Text + Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(3) + Chr(9) + terminaisonVerbe(3) + participe.Text & "e" + Chr(13) + Chr(10)
            For i = 4 To 6
                conjugaisonEcrire = conjugaisonEcrire + sujPro(i) + Chr(9) + terminaisonVerbe(i) + participe.Text & "s" + Chr(13) + Chr(10)
            Next
            conjugaisonEcrire = conjugaisonEcrire + sujPro(7) + Chr(9) + terminaisonVerbe(7) + participe.Text & "es" + Chr(13) + Chr(10)
        End If

        Conjugaison.Text = conjugaisonEcrire
        'commande color
        position = 1
        If (derniereL <> "*") Then
            For i = 0 To 5 'verbe non pronominal
                ' Same forward search and blue highlight as in the other compound tenses; each
                ' auxiliary must be found after the previous one.
                position = InStr(position + 1, Conjugaison.Text, terminaisonAuxiliaire(i))
                longueur = Len(terminaisonAuxiliaire(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7 'verbe pronominal
                position = InStr(position + 1, Conjugaison.Text, terminaisonVerbe(i))
                longueur = Len(terminaisonVerbe(i))
                Conjugaison.Select(position - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub
    
    ''' <summary>
    ''' Runs every time the form becomes active, so the fields and the infinitive, stem and
    ''' participle boxes are refreshed from AconjuguerG2 before any tense button can be clicked.
    ''' </summary>
    Private Sub DeuxiemeGroupeNS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim verbe As String
        verbe = AconjuguerG2
        ' Takes the last character as the pronominal marker. AconjuguerG2 must contain at least
        ' one character for this Substring call.
        derniereL = verbe.Substring(Len(verbe) - 1, 1)

        If (derniereL = "*") Then 'verbe pronominal
            ' Drops the trailing "*", so "finir*" gives the infinitive "finir".
            infinitif.Text = verbe.Substring(0, Len(AconjuguerG2) - 1)
        Else
            infinitif.Text = verbe
        End If

        ' The stem is the infinitive minus its last two letters, so "finir" becomes "fin". The
        ' infinitive must be at least two characters long for Substring to succeed.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        ' The participle is the stem plus "i", so "fin" becomes "fini". The compound tenses append
        ' agreement suffixes to this text.
        participe.Text = radical.Text + "i"
        ' First letter of the infinitive, used by the simple tenses to choose the elided
        ' first-person subject.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the DeuxiemeGroupeN form first, then this one.
        DeuxiemeGroupeN.Close()
        Me.Close()
    End Sub
End Class
