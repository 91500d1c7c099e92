''' <summary>
''' Builds French conjugation tables for a verb chosen in the Verbes list and shows them in the
''' Conjugaison rich text box. The present and imperfect subjunctive and the present conditional are
''' built from radical.Text, and four compound tenses are built from participe.Text with an
''' auxiliary column. Selecting a verb, or activating the form, fills infinitif, radical and
''' participe and sets premiereL and derniereL, which the tense handlers read, so one of these must
''' run before a tense button is clicked. Simple tenses color each row's padded ending red by a
''' fixed width measured back from the line break, and compound tenses search for each auxiliary in
''' turn and color it blue.
''' </summary>
Public Class TroisiemeRendreS

    ''' <summary>
    ''' First character of the current infinitive, set whenever a verb is loaded; the simple tenses
    ''' compare it with a, e, i, o, u and é to decide whether the first-person row uses the elided
    ''' pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the selected list entry; an asterisk switches the compound tenses to the
    ''' eight-row layout with the sois/fusse/serais auxiliaries and participle agreement, while any
    ''' other value gives the six-row layout.
    ''' </summary>
    Dim derniereL As String
    '----------PRESENT DU SUBJONCTIF
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Each ending is padded with spaces to four characters so the red highlight below can
        ' select a fixed width before every line break.
        Dim terminaisons() As String = {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        ' The six persons in order plus the elided "que j'" at index 6, which replaces index 0;
        ' the tab characters line the verb forms up in one column.
        Dim Pronoms() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        Dim AConjuguer As String = ""
        For i = 0 To 5
            ' Only row 0 is affected. For example, "attendre" gives premiereL "a", so row 0
            ' becomes "que j'" followed by "attende", and any other first letter keeps "que je".
            ' The comparison is exact, so only these lowercase letters match.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                AConjuguer = AConjuguer & Pronoms(6) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            Else
                AConjuguer = AConjuguer & Pronoms(i) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            End If
        Next
        'il faut mettre en couleur ce que on écrit 
        Conjugaison.Text = AConjuguer
        'Alleter à la ligne
        Dim marqueur As Integer = 1
        While marqueur <> 0
            ' InStr is 1-based and returns 0 when no further line feed exists, which ends the
            ' loop. Starting one past the previous hit visits each line once, and the CR LF after
            ' the last row means the sixth row is reached too.
            marqueur = InStr(marqueur + 1, Conjugaison.Text, Chr(10))
            If marqueur = 0 Then
                Exit While

            Else
                ' A line feed at 1-based position p sits at 0-based index p - 1, so Select(p - 5,
                ' 4) covers indices p - 5 to p - 2, the four characters just before it. For
                ' example, p = 20 selects indices 15 to 18.
                Conjugaison.Select(marqueur - 5, 4)
                ' Applies to the current selection only, so each pass colors one row's ending and
                ' leaves the rest of the text unchanged.
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    '-----------IMPARFAIT DU SUBJONCTIF
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' Endings are padded to seven characters, the length of "issions", so the highlight can
        ' take the same width on every row.
        Dim terminaisons() As String = {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim Pronoms() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        Dim AConjuguer As String = ""
        For i = 0 To 5
            ' Uses the same elision rule as the present: only the first row switches to "que j'"
            ' when the infinitive starts with one of the listed vowels.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                AConjuguer = AConjuguer & Pronoms(6) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            Else
                AConjuguer = AConjuguer & Pronoms(i) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            End If
        Next
        'il faut mettre en couleur ce que on écrit 
        Conjugaison.Text = AConjuguer
        'Alleter à la ligne
        Dim marqueur As Integer = 1
        While marqueur <> 0
            marqueur = InStr(marqueur + 1, Conjugaison.Text, Chr(10))
            If marqueur = 0 Then
                Exit While

            Else
                ' Takes a seven-character window ending just before each line feed, starting at
                ' index p - 8 for a line feed at position p; changing an ending's padded width
                ' means changing both numbers here.
                Conjugaison.Select(marqueur - 8, 7)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    '----------PASSE DU SUBJONCTIF
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Eight auxiliary forms, one per row of the asterisk layout; the third persons appear
        ' twice because il/on and elle, and ils and elles, get separate rows.
        Dim PronomsSansVoyelle() As String = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        ' Pronoun column for the asterisk layout, in the same eight-row order as the auxiliary
        ' array; the split rows let the elle, ils and elles lines carry their own participle
        ' agreement.
        Dim PronomsAvecVoyelle() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        Dim TerminaisonsEtre() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' Pronoun column for the six-row layout, aligned by index with the auxiliaries above;
        ' index 0 is always the elided "que j'", whatever the verb's first letter, since the
        ' auxiliary after it begins with a vowel.
        Dim TerminaisonsAvoir() As String = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim AConjuguer As String = ""
        Dim i As Integer
        ' Any last character other than an asterisk, including an ordinary final letter, takes the
        ' six-row branch.
        If derniereL <> "*" Then
            For i = 0 To 5
                AConjuguer = AConjuguer & TerminaisonsAvoir(i) & Chr(9) & TerminaisonsEtre(i) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For i = 0 To 2
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & Chr(13) & Chr(10)
            Next
            ' Row 3 (elle) gets "e": a participe of "descendu" becomes "descendue".
            AConjuguer = AConjuguer & PronomsAvecVoyelle(3) & Chr(9) & PronomsSansVoyelle(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For i = 4 To 6
                ' Rows 4 to 6 (nous, vous, ils) take "s" and row 7 (elles) then takes "es", so the
                ' endings run none, none, none, e, s, s, s, es.
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            AConjuguer = AConjuguer & PronomsAvecVoyelle(7) & Chr(9) & PronomsSansVoyelle(7) & participe.Text & "es" & Chr(13) & Chr(10)

        End If
        Conjugaison.Text = AConjuguer
        Dim marqueur As Integer = 1
        Dim taille As Integer
        If derniereL <> "*" Then
            For i = 0 To 5
                'j'ai besoin de la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, TerminaisonsEtre(i))
                ' The length includes the trailing space, so the blue run covers the auxiliary and
                ' the space before the participle.
                taille = TerminaisonsEtre(i).Length
                ' marqueur - 1 converts the 1-based InStr result to the 0-based start that Select
                ' expects.
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        Else
            For i = 0 To 7
                'j'ai besoin de la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, PronomsSansVoyelle(i))
                taille = PronomsSansVoyelle(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If


    End Sub


    '---------PLUS QUE PARFAIT DU SUBJONCTIF
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same eight-row layout as the past subjunctive, with "fût " listed twice for the il/on
        ' and elle rows.
        Dim PronomsSansVoyelle() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim PronomsAvecVoyelle() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        ' "eusse " does not match inside "eusses " because of the trailing space, so each search
        ' lands on its own row.
        Dim TerminaisonsEtre() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim TerminaisonsAvoir() As String = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim AConjuguer As String = ""
        Dim i As Integer
        ' Same branch rule as the past: an asterisk gives eight rows with agreement, and anything
        ' else gives six rows.
        If derniereL <> "*" Then
            For i = 0 To 5
                AConjuguer = AConjuguer & TerminaisonsAvoir(i) & Chr(9) & TerminaisonsEtre(i) & participe.Text & Chr(13) & Chr(10)
            Next
        Else
            For i = 0 To 2
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & Chr(13) & Chr(10)
            Next
            ' The elle row adds "e", then nous, vous and ils add "s" and elles adds "es".
            AConjuguer = AConjuguer & PronomsAvecVoyelle(3) & Chr(9) & PronomsSansVoyelle(3) & participe.Text & "e" & Chr(13) & Chr(10)
            For i = 4 To 6
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            AConjuguer = AConjuguer & PronomsAvecVoyelle(7) & Chr(9) & PronomsSansVoyelle(7) & participe.Text & "es" & Chr(13) & Chr(10)

        End If
        Conjugaison.Text = AConjuguer
        Dim marqueur As Integer = 1
        Dim taille As Integer
        If derniereL <> "*" Then
            For i = 0 To 5
                'j'ai besoin de la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, TerminaisonsEtre(i))
                taille = TerminaisonsEtre(i).Length
                ' The width comes from the array entry, so editing an auxiliary string also
                ' changes the colored width.
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        Else
            For i = 0 To 7
                'j'ai besoin de la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, PronomsSansVoyelle(i))
                taille = PronomsSansVoyelle(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    '--------:CONDITIONNEL : PRESENT
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        ' Conditional endings are padded to six characters, the length of "raient", which is the
        ' width the red highlight takes.
        Dim terminaisons() As String = {"rais  ", "rais  ", "rait  ", "rions ", "riez  ", "raient"}
        ' Pronouns without "que"; index 6 holds the elided "j'" used for row 0 before a vowel.
        Dim Pronoms() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
        Dim AConjuguer As String = ""
        For i = 0 To 5
            ' For example, "entendre" starts with "e", so row 0 reads "j'" followed by "entend"
            ' and "rais", giving "entendrais".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                AConjuguer = AConjuguer & Pronoms(6) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            Else
                AConjuguer = AConjuguer & Pronoms(i) & Chr(9) & radical.Text & terminaisons(i) & Chr(13) & Chr(10)
            End If
        Next
        'il faut mettre en couleur ce que on écrit 
        Conjugaison.Text = AConjuguer
        'Alleter à la ligne
        Dim marqueur As Integer = 1
        While marqueur <> 0
            marqueur = InStr(marqueur + 1, Conjugaison.Text, Chr(10))
            If marqueur = 0 Then
                Exit While

            Else
                ' For a line feed at 1-based position p, Select(p - 7, 6) takes indices p - 7 to p
                ' - 2, the six padded characters of the ending.
                Conjugaison.Select(marqueur - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    '--------------CONDITIONNEL PASSE 1ere FORME 
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' The "serais" forms line up by index with the eight pronouns of the next array.
        Dim PronomsSansVoyelle() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim PronomsAvecVoyelle() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        ' "aurais " appears twice, for je and tu, and the incremental search below reaches both.
        Dim TerminaisonsEtre() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        ' Index 0 is the elided "j'", matching the vowel that starts "aurais".
        Dim TerminaisonsAvoir() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim AConjuguer As String = ""
        Dim i As Integer
        If derniereL <> "*" Then

            For i = 0 To 5
                AConjuguer = AConjuguer & TerminaisonsAvoir(i) & Chr(9) & TerminaisonsEtre(i) & participe.Text & Chr(13) & Chr(10)
            Next

        Else
            For i = 0 To 2
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & Chr(13) & Chr(10)
            Next
            ' The elle row gets the feminine "e" on the participle.
            AConjuguer = AConjuguer & PronomsAvecVoyelle(3) & Chr(9) & PronomsSansVoyelle(3) & participe.Text & "e" & Chr(13) & Chr(10)

            For i = 4 To 6
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            AConjuguer = AConjuguer & PronomsAvecVoyelle(7) & Chr(9) & PronomsSansVoyelle(7) & participe.Text & "es" & Chr(13) & Chr(10)

        End If

        Conjugaison.Text = AConjuguer
        Dim marqueur As Integer = 1
        Dim taille As Integer
        If derniereL <> "*" Then
            For i = 0 To 5
                'je dois calculer la position
                'je dois calculer la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, TerminaisonsEtre(i))
                taille = TerminaisonsEtre(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        Else
            For i = 0 To 7
                'je dois calculer la position
                'je dois calculer la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, PronomsSansVoyelle(i))
                taille = PronomsSansVoyelle(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        End If

    End Sub

    ' ---------CONDITIONNEL : PASSE 2eme FORME    
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' The same "fusse" auxiliaries as the pluperfect subjunctive, paired here with pronouns
        ' that lack "que".
        Dim PronomsSansVoyelle() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim PronomsAvecVoyelle() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        ' "eusse " comes first and "eusses " second; the trailing spaces keep the two searches
        ' apart.
        Dim TerminaisonsEtre() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim TerminaisonsAvoir() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim AConjuguer As String = ""
        Dim i As Integer
        ' Same branch rule as the other compound tenses.
        If derniereL <> "*" Then

            For i = 0 To 5
                AConjuguer = AConjuguer & TerminaisonsAvoir(i) & Chr(9) & TerminaisonsEtre(i) & participe.Text & Chr(13) & Chr(10)
            Next

        Else
            For i = 0 To 2
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & Chr(13) & Chr(10)
            Next
            AConjuguer = AConjuguer & PronomsAvecVoyelle(3) & Chr(9) & PronomsSansVoyelle(3) & participe.Text & "e" & Chr(13) & Chr(10)

            For i = 4 To 6
                AConjuguer = AConjuguer & PronomsAvecVoyelle(i) & Chr(9) & PronomsSansVoyelle(i) & participe.Text & "s" & Chr(13) & Chr(10)
            Next
            AConjuguer = AConjuguer & PronomsAvecVoyelle(7) & Chr(9) & PronomsSansVoyelle(7) & participe.Text & "es" & Chr(13) & Chr(10)

        End If

        Conjugaison.Text = AConjuguer
        Dim marqueur As Integer = 1
        Dim taille As Integer
        If derniereL <> "*" Then
            For i = 0 To 5
                'je dois calculer la position
                'je dois calculer la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, TerminaisonsEtre(i))
                taille = TerminaisonsEtre(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        Else
            For i = 0 To 7
                'je dois calculer la position
                'je dois calculer la taille du verbe conjugué
                marqueur = InStr(marqueur + 1, Conjugaison.Text, PronomsSansVoyelle(i))
                taille = PronomsSansVoyelle(i).Length
                Conjugaison.Select(marqueur - 1, taille)
                Conjugaison.SelectionColor = Color.Blue

            Next
        End If

    End Sub

    '----------:Lorsqu'on clique sur un verbe de la liste
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Expects an item to be selected; its text is the infinitive, optionally followed by an
        ' asterisk marker.
        Dim monInfinitif As String = Verbes.SelectedItem.ToString
        ' Stores the raw entry, asterisk included, in the shared Aconjuguer that the Activated
        ' handler reads back, so both handlers derive the fields from the same string.
        Aconjuguer = monInfinitif
        'Pour conserver le verbe à conjuguer tout au long du programme
        derniereL = monInfinitif.Substring(Len(monInfinitif) - 1, 1)
        If derniereL = "*" Then
            ' Strips only the final character: "descendre*" (10 characters) becomes "descendre".
            infinitif.Text = monInfinitif.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = monInfinitif
        End If
        ' Drops the last two letters, so "descendre" becomes "descend". The infinitive needs at
        ' least two characters, or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        ' "descend" plus "u" gives "descendu", the value the compound tenses read from
        ' participe.Text.
        participe.Text = radical.Text & "u"

        ' Taken after the asterisk is removed; the simple tenses test it for elision.
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub
    ''' <summary>
    ''' Runs whenever the form becomes active and repeats the derivation from the shared Aconjuguer,
    ''' so the boxes and both fields are filled even if no item has been picked on this form.
    ''' </summary>
    Private Sub TroisiemeRendreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim monInfinitif As String = Aconjuguer
        ' Aconjuguer must hold at least one character, and at least two once the asterisk is
        ' removed, for these Substring calls.
        derniereL = monInfinitif.Substring(Len(monInfinitif) - 1, 1)
        If derniereL = "*" Then
            ' The length of ModuleTroisiemeGroupe.Aconjuguer serves as the length of monInfinitif,
            ' so the two must hold the same string for the cut to remove just the asterisk.
            infinitif.Text = monInfinitif.Substring(0, ModuleTroisiemeGroupe.Aconjuguer.Length - 1)
        Else
            infinitif.Text = monInfinitif
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Closes the TroisiemeRendre form as well as this one, so both windows go away together.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeRendre.Close()
        Me.Close()

    End Sub
End Class
