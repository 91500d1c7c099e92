' Colours the letters that spell the French sounds i, u and é in a text that has already been
' split into words. Each of the three subs walks the shared mots array and runs a fixed series of
' case-insensitive regular expressions over each word. It turns each match offset into a text
' position by adding that word's start from placeMots, then calls colorier with a length and the
' matching phoneme colour. Mid is 1-based while Match.Index is 0-based, so Mid(mot, m.Index, 1)
' reads the letter just before a match, which is how several rules reject a preceding letter. The
' subs only read mots and placeMots, so both must be filled and aligned index for index before any
' of them runs.
Imports System.Text.RegularExpressions

Partial Module FonctionSon

    ''' <summary>
    ''' Marks i, î, ï and y letters read as the sound i; every rule below uses CouleurI and colours
    ''' a single letter.
    ''' </summary>
    Public Sub traitementI()

        Dim cara As String
        Dim mot As String
        Const verlan_e = "ï"
        Const es_Y As String = "y[^aeéèêiou]" ' le y un peu comme un e muet, le i se colore alors plus facilement
        Const es_Y2 As String = "[^aeéèêiou]y\b"
        Const nv_I As String = "[iî][^eomn]"
        Const in_ As String = "[iî][mn]" ' un peu semblable à un synalephe, mais trop petit pour etre retire.
        Const ou_i As String = "io[^n]|ie[^n]"
        Const ian_ As String = "ion[aâeéèêiîïoôuùûn]|ien[aâeéèêiîïoôuùûn]"
        Const ient As String = "[cdfgjklmnpqrstwxz]ient|[cdfgjklmnpqrstwxz]ienc"
        Const es_ie As String = "[^aeo]i\b|[^aeo]ie\b"
        Const inn As String = "inn[aàâeéèêëiîïoôöuùûüy]|imm[aàâeéèêëiîïoôöuùûüy]|inh[aàâeéèêëiîïoôöuùûüy]"

        Dim place As Long

        ' Each word is handled on its own, and placeMots(i) must hold the start of mots(i) in the
        ' coloured text.
        For i = 0 To UBound(mots)
            mot = mots(i)

            ' The word œil is left out of every i rule; the comparison is exact, so a capitalised
            ' form is not skipped.
            If mot = "œil" Then Continue For

            'traitement des i groupés de cette façon
            m = Regex.Match(mot, nv_I, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index

                ' place is still the 0-based match index here, so Mid reads the letter before the
                ' i: in 'pic', 'ic' at 1 checks 'p' and the i is coloured, while in 'lait', 'it'
                ' at 2 finds 'a' and the i is left alone.
                If place > 0 Then cara = Mid(mot, CInt(place), 1) Else cara = ""
                If (cara <> "a") And (cara <> "e") And (cara <> "o") Then
                    ' Adding the word's start turns the in-word offset into a position in the
                    ' whole text.
                    place = place + placeMots(i)
                    colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                End If

                m = m.NextMatch
            Loop


            'les i nasaux en milieu de mot
            m = Regex.Match(mot, in_, RegexOptions.IgnoreCase)
            Do While m.Success

                'on regarde si une voyelle est en suivie, car ca change s'il vient un consone
                'ex: phénicien-
                If (m.Index + 2) <= mot.Length Then
                    ' Mid at m.Index + 3 is the 0-based position m.Index + 2, the letter right
                    ' after 'in' or 'im': in 'fine', 'in' at 1 reads 'e', and the i is coloured if
                    ' liste_voyelles contains it and the letter before is not a, e or o.
                    cara = Mid(mot, m.Index + 3, 1)
                    If liste_voyelles.contains(cara) Then

                        place = m.Index

                        If place > 0 Then cara = Mid(mot, CInt(place), 1) Else cara = ""
                        If (cara <> "a") And (cara <> "e") And (cara <> "o") Then
                            place = place + placeMots(i)
                            colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                        End If

                    End If
                End If

                m = m.NextMatch
            Loop


            ' Doubled n or m, or nh, before a vowel: the i at the match start is coloured with no
            ' check on the letter before, as in 'innocent' at 0.
            m = Regex.Match(mot, inn, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop


            'traitement des i groupés de cette façon
            m = Regex.Match(mot, ou_i, RegexOptions.IgnoreCase) 'bic, bil masseillais, ouille, vient, sion, etc
            ' io or ie followed by a letter other than n: in 'violet', 'iol' is found at 1 and
            ' that i is coloured; a word-final ie has no following letter and is left to es_ie.
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop


            ' ion or ien followed by a vowel or n, as in 'lionne' where 'ionn' at 1 colours the i
            ' that ou_i skips because of its [^n].
            m = Regex.Match(mot, ian_, RegexOptions.IgnoreCase) 'bic, bil masseillais, ouille, vient, sion, etc
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop


            'traitement des i groupés de cette façon
            m = Regex.Match(mot, ient, RegexOptions.IgnoreCase) 'bic, bil masseillais, ouille, vient, sion, etc
            Do While m.Success

                ' The match begins on the consonant, so +1 moves onto the i: in 'client', 'lient'
                ' starts at 1 and the i at 2 is coloured.
                place = CLng(m.Index) + 1
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop


            ' Only the first match counts here: in 'ami', 'mi' at 1 colours the final i at 2.
            m = Regex.Match(mot, es_ie, RegexOptions.IgnoreCase) ' es mots qui se finit par un i ou un ie
            If m.Success Then
                place = CLng(m.Index) + 1
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
            End If


            ' A y followed by a letter outside the listed vowels is coloured where the match
            ' starts, e.g. 'style' gives 'yl' at 2.
            m = Regex.Match(mot, es_Y, RegexOptions.IgnoreCase)
            Do While m.Success
                place = CLng(m.Index)
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop

            ' A word-final y after a letter outside the listed vowels: the match starts on that
            ' letter, hence +1, so 'jury' gives 'ry' at 2 and colours the y at 3.
            m = Regex.Match(mot, es_Y2, RegexOptions.IgnoreCase)
            Do While m.Success
                place = CLng(m.Index) + 1
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurI.BackColor)
                m = m.NextMatch
            Loop

            'verlan
            m = Regex.Match(mot, verlan_e, RegexOptions.IgnoreCase)
            Do While m.Success

                'traitement des ï nasaux
                m2 = Regex.Match(mot, "ïn[bcdfgjklmpqrstvwxz]", RegexOptions.IgnoreCase)
                If Not m2.Success Then

                    place = m.Index
                    place = place + placeMots(i)

                    colorier(CInt(place), 1, phoneme.CouleurI.BackColor)

                End If


                m = m.NextMatch

            Loop


        Next

    End Sub

    ''' <summary>
    ''' Marks u, û and ü letters read as the sound u with CouleurU, using la_liste to block a u that
    ''' follows certain letters.
    ''' </summary>
    Public Sub traitementU()

        Dim cara As String
        Dim la_liste As New List(Of String)
        ' la_liste holds the letters that, just before a u, make it part of another spelling such
        ' as ou, eu, au, gu or qu; it is checked by nv_U and in_.
        la_liste.Add("a")
        la_liste.Add("e")
        la_liste.Add("o")
        la_liste.Add("g")
        la_liste.Add("q")

        Const nv_U As String = "[uûü][^mn]" 'le u un peu bizard. se colore alor diffremment
        Const in_ As String = "[uûü][mn]" ' un peu semblable à un synalephe, mais trop petit pour etre retire.
        Const gue As String = "gu[bcdfgjklmnpqrstvwxz]"
        Dim es_will As String = "\beu\b"
        Const es_ou As String = "[^aeoq][uûü]\b" 'se termine par un ue ou un u
        Dim mot As String
        Dim place As Long

        For i = 0 To UBound(mots)
            mot = mots(i)

            m = Regex.Match(mot, nv_U, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index

                ' Same 1-based Mid reading as for i: in 'mur', 'ur' at 1 checks 'm' and colours
                ' the u, while in 'pour' the o before it blocks colouring.
                If place > 0 Then cara = Mid(mot, CInt(place), 1) Else cara = ""
                If Not la_liste.Contains(cara) Then
                    place = place + placeMots(i)
                    colorier(CInt(place), 1, phoneme.CouleurU.BackColor)
                End If

                m = m.NextMatch
            Loop


            ' gu before a consonant brings back a u that nv_U skipped because of the g; the match
            ' begins on g, so +1 lands on the u.
            m = Regex.Match(mot, gue, RegexOptions.IgnoreCase) 'gue gue
            Do While m.Success
                place = CLng(m.Index + 1)
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurU.BackColor)

                m = m.NextMatch
            Loop

            'les u nasaux en milieu de mot
            m = Regex.Match(mot, in_, RegexOptions.IgnoreCase)
            Do While m.Success

                'on regarde si une voyelle est en suivie, car ca change s'il vient un consone
                If (m.Index + 2) <= mot.Length Then
                    ' Reads the letter after 'un' or 'um': in 'lune', 'un' at 1 reads 'e', and the
                    ' u is coloured when liste_voyelles contains it and the letter before is not
                    ' in la_liste.
                    cara = Mid(mot, m.Index + 3, 1)
                    If liste_voyelles.contains(cara) Then

                        place = m.Index

                        If place > 0 Then cara = Mid(mot, CInt(place), 1) Else cara = ""
                        If Not la_liste.Contains(cara) Then
                            place = place + placeMots(i)
                            colorier(CInt(place), 1, phoneme.CouleurU.BackColor)
                        End If

                    End If
                End If

                m = m.NextMatch
            Loop


            ' Only a standalone 'eu' matches, and both letters are coloured from the match start.
            m = Regex.Match(mot, es_will, RegexOptions.IgnoreCase)
            If m.Success Then
                place = m.Index

                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurU.BackColor)
            End If


            ' A final u after a letter other than a, e, o or q; nv_U cannot reach it because it
            ' needs a letter after the u. In 'tu' the match at 0 colours the u at 1.
            m = Regex.Match(mot, es_ou, RegexOptions.IgnoreCase) ' es mots qui se finit par un u ou un ue
            If m.Success Then
                place = CLng(m.Index) + 1
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurU.BackColor)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Marks spellings of the sound é with CouleurET; rules for ai, ay and ei pairs colour two
    ''' letters, those for e, é and ê colour one.
    ''' </summary>
    Public Sub traitementEz()
        Dim cara As String
        Dim mot As String
        Dim place As Long
        Dim es_E As String = "é|esce|enni"
        Dim es_E2 As String = "aigu|aigri|ays|aisi"
        Dim es_E3 As String = "ecc|ess|eff|edd"

        Dim es_E4 As String = "ai[^aeiouyéèêëï]é|ai[^aeiouyéèêëï]er\b|ai[^aeiouyéèêëï]ez\b|ai[^aeiouyéèêëï]et\b|ai[^aeiouyéèêëï]ets\b"
        Dim es_E5 As String = "aissé|aisser\b|aissez\b|aisset\b|aissets\b|aiché|aicher\b|aichez\b|aichet\b|aichets\b|" _
                            & "aigné|aigner\b|aignez\b|aignet\b|aignets\b"
        Dim es_E6 As String = "ayé|ayer\b|ayez\b|ayet\b|ayets\b"
        Dim es_E7 As String = "ei[^aeiouyéèêëï]é|ei[^aeiouyéèêëï]er\b|ei[^aeiouyéèêëï]ez\b|ei[^aeiouyéèêëï]et\b|ei[^aeiouyéèêëï]ets\b"
        Dim es_E8 As String = "eillé|eiller\b|eillez\b|eillet\b|eillets\b|eigné|eigner\b|eignez\b|eignets\b|eignet\b"
        Dim es_E9 As String = "ê[^aeiouyéèêëï]é|ê[^aeiouyéèêëï]er\b|ê[^aeiouyéèêëï]ez\b|ê[^aeiouyéèêëï]et\b|ê[^aeiouyéèêëï]ets\b"
        Dim es_Ea As String = "êché|êcher\b|êchez\b|êchet\b|êchets\b|êtré|êtrer\b|êtrez\b|êtret\b|êtrets\b"


        Dim es_Ez As String = "e[drz]\b|ai\b"
        Dim es_et As String = "\bet\b"
        Dim es_es As String = "\b[dlmtsc]es\b"

        For i = 0 To UBound(mots)
            mot = mots(i)

            ' Colours an é itself, or the first e of esce or enni.
            m = Regex.Match(mot, es_E, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            ' Colours the two letters ai or ay at the match start.
            m = Regex.Match(mot, es_E2, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            m = Regex.Match(mot, es_E3, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index

                ' Exactly one letter follows ecc, ess, eff or edd: the e is coloured only if that
                ' letter is é, with no other fallback, as in 'cessé' where 'ess' at 1 gives 1 + 4
                ' = 5, the word length.
                If m.Index + 4 = mot.Length Then
                    cara = Mid(mot, mot.Length, 1)
                    If cara = "é" Then
                        place = place + placeMots(i)
                        colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                    End If

                Else
                    cara = ""
                    ' Exactly two letters follow the match: the endings ée, és, ai and et colour
                    ' the e, as in 'essai' where 'ess' at 0 leaves 'ai'.
                    If m.Index + 5 = mot.Length Then cara = Mid(mot, mot.Length - 1, 2)
                    If (cara = "ée") Or (cara = "és") Or (cara = "ai") Or (cara = "et") Then
                        place = place + placeMots(i)
                        colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                    Else
                        ' Otherwise the letter before the match decides: an r blocks it, so
                        ' 'ressort' with 'ess' at 1 stays uncoloured, while 'message' with 'ess'
                        ' at 1 after 'm' is coloured.
                        If m.Index > 0 Then cara = Mid(mot, m.Index, 1) Else cara = ""
                        If (cara <> "r") Then
                            place = place + placeMots(i)
                            colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                        End If
                    End If
                End If

                m = m.NextMatch
            Loop

            'du style je le pense
            m = Regex.Match(mot, "ell[aiouéèê]|ett[aiouéèê]|enn[aiouéèê]", RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop


            ' ai, one letter outside the listed vowels, then é or a word-final er, ez, et or ets:
            ' both letters of ai are coloured, e.g. 'aimer' at 0.
            m = Regex.Match(mot, es_E4, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            m = Regex.Match(mot, es_E5, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            m = Regex.Match(mot, es_E6, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop


            m = Regex.Match(mot, es_E7, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            m = Regex.Match(mot, es_E8, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop


            ' The ê rules colour only the single letter ê.
            m = Regex.Match(mot, es_E9, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop

            m = Regex.Match(mot, es_Ea, RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop


            ' The ellé, ellai, etté, ettai, enné and ennai forms are also caught by the earlier
            ' ell/ett/enn loop; this one adds word-final endings such as eller, ellez, etter and
            ' enner, still colouring only the first e.
            m = Regex.Match(mot, "ellé|ellai|eller\b|ellet\b|ellets\b|ellez\b|etté|ettai|etter\b|ettez\b|enné|ennai|enner\b", RegexOptions.IgnoreCase)
            Do While m.Success
                place = m.Index
                place = place + placeMots(i)

                colorier(CInt(place), 1, phoneme.CouleurET.BackColor)
                m = m.NextMatch
            Loop


            m = Regex.Match(mot, es_Ez, RegexOptions.IgnoreCase)
            If m.Success Then
                'on enleve le lambda de mettre si er etc... qui sont souvent suivies d'une voyelle
                If list_er.contains(mot) Then Continue For
                If list_ers.contains(mot) Then Continue For

                ' First match only: a word-final ed, er, ez or ai gets two letters from its start,
                ' e.g. 'parler' colours 'er' at 4 and 5.
                place = m.Index

                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
            End If

            ' Only a standalone 'et' matches, coloured over both letters.
            m = Regex.Match(mot, es_et, RegexOptions.IgnoreCase)
            If m.Success Then

                place = m.Index

                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
            End If

            m = Regex.Match(mot, es_es, RegexOptions.IgnoreCase)
            If m.Success Then
                ' The word boundaries keep this to d, l, m, t, s or c followed by es as a whole
                ' word; +1 skips the consonant, so 'les' colours 'es'.
                place = CLng(m.Index) + 1
                place = place + placeMots(i)

                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
            End If

            ' Exact, case-sensitive comparison, unlike the regex rules; offset 2 puts the two
            ' coloured letters on 'ef'.
            If mot = "clef" Or mot = "clefs" Then
                place = placeMots(i) + 2
                colorier(CInt(place), 2, phoneme.CouleurET.BackColor)
            End If

        Next


    End Sub


End Module
