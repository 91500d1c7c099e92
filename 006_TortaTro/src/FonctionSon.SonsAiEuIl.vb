' Colours, in the displayed text, the letters of each word that carry the open "è" sound, the "eu"
' sound and the "il"/"ill" sound, one word at a time. The three routines share module-level state:
' the word array mots, placeMots with each word's starting offset in the text, and the Match
' variable m. Each coloured span starts at the match index within the word plus that word's
' offset, and is passed to colorier with a length and a phoneme colour. Within a routine,
' exclusion patterns are tried first, and a match on one of them skips the general rule that
' follows.
Imports System.Text.RegularExpressions


Partial Module FonctionSon

#Region "Hiatus"


#End Region

#Region "eaux"

    ''' <summary>
    ''' Runs independent rule blocks on each word; the jumps to JusquACeLa or Suivant1 abandon every
    ''' later block for that word.
    ''' </summary>
    Sub traitementAi()
        '<summary>
        'Colorie les occurences des "ai" ; cf DicFr.doc
        '</summary>

        Dim i As Integer
        Dim mot, son As String
        Dim debut As Long
        'colorier
        Dim ce_ai_accent As String = "è|ë|ex" 'colorier l'accent \ phoneme accentué
        Dim ce_ê As String = "ê"
        ' An ê followed by one consonant and then é, -er, -ez, -et or -ets stays uncoloured;
        ' ce_ê_chérir covers the same endings after ch and tr.
        Dim ce_êé As String = "ê[^aeiouyéèêëï]é|ê[^aeiouyéèêëï]er\b|ê[^aeiouyéèêëï]ez\b|ê[^aeiouyéèêëï]et\b|ê[^aeiouyéèêëï]ets\b"
        Dim ce_ê_chérir As String = "êché|êcher\b|êchez\b|êchet\b|êchets\b|êtré|êtrer\b|êtrez\b|êtret\b|êtrets\b"
        Dim ce_e_muet As String = "e[bcçfghjklmpqvwx]\b"
        Dim ce_et As String = "et\b|ets\b|est\b"
        'colorier
        Dim ce_aî As String = "aî[^lnm]|ai[^lnm]|ei[^ln]|ain[aeiouéèê]|aim[aeiouéèê]|ein[aeiouéèê]|ail[aeiouéèê]|ay|ey"
        ' Exclusions checked in order before ce_aî; a match on any of them leaves every
        ' ai/ei/ay/ey of the word uncoloured.
        Dim ce_ai_e_accent As String = "ai[^aeiouyéèêëï]é|ai[^aeiouyéèêëï]er\b|ai[^aeiouyéèêëï]ez\b|ai[^aeiouyéèêëï]et\b|ai[^aeiouyéèêëï]ets\b"
        Dim ce_ai_e_accent_é As String = "aissé|aisser\b|aissez\b|aisset\b|aissets\b|aiché|aicher\b|aichez\b|aichet\b|aichets\b|aigné|aigner\b|aignez\b|aignet\b|aignets\b"
        Dim ce_ayé As String = "ayé|ayer\b|ayez\b|ayet\b|ayets\b"
        Dim ce_e_accent As String = "ei[^aeiouyéèêëï]é|ei[^aeiouyéèêëï]er\b|ei[^aeiouyéèêëï]ez\b|ei[^aeiouyéèêëï]et\b|ei[^aeiouyéèêëï]ets\b"
        Dim ce_aigù As String = "aigu|aigri|ays|aisi"
        Dim ce_aim2 As String = "enne[^i]|enne\b|enna|emn"
        ' The character before eil is part of the match, so the e sits at index + 1; ueil never
        ' matches.
        Dim ce_ayt As String = "[^u]eil"
        Dim ce_eillé As String = "eillé|eiller\b|eillez\b|eillet\b|eillets\b|eigné|eigner\b|eignez\b|eignets\b|eignet\b"


        ' placeMots(i) is the text offset where mots(i) starts, added to every in-word index
        ' below.
        For i = 0 To UBound(mots)
            mot = mots(i)

            '"ai" accentué
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_ai_accent, RegexOptions.IgnoreCase)

            ' Example: "exprès" matches ex at 0 and è at 4, and only one letter is coloured at
            ' each.
            While m.Success = True
                debut = m.Index
                debut = debut + placeMots(i)
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
                m = m.NextMatch()
            End While


            ' Example: "fêter" matches ê-t-er at its end, so its ê stays uncoloured; "bête" fails
            ' both exclusions and its ê at index 1 is coloured.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_êé, RegexOptions.IgnoreCase)

            If m.Success = True Then
                'Ici rien
            Else
                m = System.Text.RegularExpressions.Regex.Match(mot, ce_ê_chérir, RegexOptions.IgnoreCase)

                If m.Success = True Then

                Else
                    m = System.Text.RegularExpressions.Regex.Match(mot, ce_ê, RegexOptions.IgnoreCase)

                    While m.Success = True
                        ' For "poêle" the jump skips all later rules for the word, not only the ê.
                        If mot = "poêle" Then
                            GoTo JusquACeLa
                        End If
                        debut = m.Index
                        debut = debut + placeMots(i)
                        colorier(debut, 1, phoneme.CouleurAI.BackColor)
                        m = m.NextMatch()
                    End While
                End If

            End If


            ' Example: "maison" passes all five exclusions ("aiso" does not fit aisi), then ais
            ' matches ce_aî at 1 and a and i are coloured; "aimer" stops at the first exclusion.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_ai_e_accent, RegexOptions.IgnoreCase)

            If m.Success = True Then
                'Ici rien
            Else
                m = System.Text.RegularExpressions.Regex.Match(mot, ce_ai_e_accent_é, RegexOptions.IgnoreCase)

                If m.Success = True Then

                Else
                    m = System.Text.RegularExpressions.Regex.Match(mot, ce_ayé, RegexOptions.IgnoreCase)

                    If m.Success = True Then

                    Else
                        m = System.Text.RegularExpressions.Regex.Match(mot, ce_e_accent, RegexOptions.IgnoreCase)

                        If m.Success = True Then

                        Else
                            m = System.Text.RegularExpressions.Regex.Match(mot, ce_aigù, RegexOptions.IgnoreCase)

                            If m.Success = True Then

                            Else

                                m = System.Text.RegularExpressions.Regex.Match(mot, ce_aî, RegexOptions.IgnoreCase)

                                While m.Success = True
                                    debut = m.Index
                                    debut = debut + placeMots(i)
                                    ' The match may be three characters long, but only its first
                                    ' two letters are coloured.
                                    colorier(debut, 2, phoneme.CouleurAI.BackColor)
                                    m = m.NextMatch()
                                End While
                            End If
                        End If
                    End If
                End If
            End If


            ' Example: "soleil" has none of these endings, so leil matches at 2 and the e at 3 is
            ' coloured; "réveiller" is excluded entirely.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_eillé, RegexOptions.IgnoreCase)
            If m.Success = True Then
                'Ici rien
            Else
                m = System.Text.RegularExpressions.Regex.Match(mot, ce_ayt, RegexOptions.IgnoreCase)
                While m.Success = True
                    debut = m.Index + 1
                    debut = debut + placeMots(i)
                    colorier(debut, 1, phoneme.CouleurAI.BackColor)
                    m = m.NextMatch()
                End While
            End If

            ' Example: "antenne" matches enne at index 3, colouring that e.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_aim2, RegexOptions.IgnoreCase)

            While m.Success = True

                debut = m.Index
                debut = debut + placeMots(i)
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
                m = m.NextMatch()
            End While

            'colorier  ess


            m = System.Text.RegularExpressions.Regex.Match(mot, "ess|ecc|eff", RegexOptions.IgnoreCase)
            ' Only a match followed by exactly one or two letters up to the word's end is tested:
            ' "caresse" (ess at 3, 3 + 4 = 7) ends in e and its e is coloured; "caresses" (3 + 5 =
            ' 8) ends in es and is coloured too. Other endings stop the scan of the word.
            While m.Success = True
                If m.Index + 4 = mot.Length Then
                    son = Mid(mot, mot.Length, 1)
                    If son = "é" Then
                        Exit While
                    ElseIf son = "e" Then
                        debut = m.Index
                        debut = debut + placeMots(i)
                        colorier(debut, 1, phoneme.CouleurAI.BackColor)
                    Else
                        Exit While
                    End If
                End If
                If m.Index + 5 = mot.Length Then
                    son = Mid(mot, mot.Length - 1, 2)

                    If son = "ée" Or son = "és" Or son = "ai" Or son = "et" Then
                        Exit While
                    ElseIf son = "e" Or son = "es" Then
                        debut = m.Index
                        debut = debut + placeMots(i)
                        colorier(debut, 1, phoneme.CouleurAI.BackColor)
                    Else
                        Exit While
                    End If
                End If
                m = m.NextMatch()
            End While

            'colorier 
            m = System.Text.RegularExpressions.Regex.Match(mot, "ell[éè]|ellai|eller\b|ellet\b|ellez\b|ett[éè]|ettai|etter\b|ettez\b|enn[éè]|ennai|enner\b", RegexOptions.IgnoreCase)

            ' An e before ll, tt or nn followed by é, è, ai, or one of the listed verb endings
            ' stays uncoloured.
            If m.Success = True Then
                'Ici rien
            Else
                ' A word where ll or tt is followed by a letter other than e is skipped too;
                ' otherwise, as in "belle", each ell/ett colours its e.
                m = System.Text.RegularExpressions.Regex.Match(mot, "ell[^e]|ett[^e]", RegexOptions.IgnoreCase)

                If m.Success = True Then

                Else
                    m = System.Text.RegularExpressions.Regex.Match(mot, "ell|ett", RegexOptions.IgnoreCase)

                    While m.Success = True
                        debut = m.Index
                        debut = debut + placeMots(i)
                        colorier(debut, 1, phoneme.CouleurAI.BackColor)
                        m = m.NextMatch()
                    End While

                End If
            End If


            ' Words containing esce are kept out of the consonant-cluster rule below.
            m = System.Text.RegularExpressions.Regex.Match(mot, "esce", RegexOptions.IgnoreCase)

            If m.Success = True Then
                GoTo Suivant
            Else

                ' An e before one of these consonant groups is coloured; "merci" matches erc at 1,
                ' so its e is coloured.
                m = System.Text.RegularExpressions.Regex.Match(mot, "ebd|ec[dknqstz]|ed[dz]|eg[ms]|el[bcdfgmpqsv]|emn|ep[pst]|er[^aeiouéèê]|es[^aeiouéèêsc]|et[^aeiouéèêt]|ezz", RegexOptions.IgnoreCase)

                While m.Success = True
                    ' Mid is 1-based, so this reads the first letter; a match at index 1 after an
                    ' initial r, as "est" in "reste", is not coloured.
                    If m.Index = 1 Then
                        son = Mid(mot, m.Index, 1)
                        If son = "r" Then
                            GoTo Suivant
                        Else
                            debut = m.Index
                            debut = debut + placeMots(i)
                            colorier(debut, 1, phoneme.CouleurAI.BackColor)
                        End If
                    Else
                        debut = m.Index
                        debut = debut + placeMots(i)
                        colorier(debut, 1, phoneme.CouleurAI.BackColor)
                    End If

Suivant:


                    m = m.NextMatch()
                End While
            End If

            'colorier "erept" éreptice
            m = System.Text.RegularExpressions.Regex.Match(mot, "\brept|\brect|\bredd", RegexOptions.IgnoreCase)

            ' \b ties these to the word start, so only one match is possible; its e, at index + 1,
            ' is coloured, as in "rectifier".
            If m.Success = True Then
                debut = m.Index + 1
                debut = debut + placeMots(i)
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
            End If

            'colorier e muet
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_e_muet, RegexOptions.IgnoreCase)

            ' An e before a word-final consonant of this set is coloured, as in "sec"; "clef"
            ' jumps past all remaining rules.
            If m.Success = True Then
                If mot = "clef" Then
                    GoTo Suivant1
                End If
                debut = m.Index
                debut = debut + placeMots(i)
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
            End If

            'colorier "et"
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_et, RegexOptions.IgnoreCase)

            ' A final et, ets or est colours two letters from the e, as in "jouet"; the word "et"
            ' alone jumps past the er/ers rules.
            If m.Success = True Then
                If mot = "et" Then
                    GoTo Suivant1
                End If
                debut = m.Index
                debut = debut + placeMots(i)
                colorier(debut, 2, phoneme.CouleurAI.BackColor)
            End If


            'colorier "er"
            If list_er.Contains(mot) Then
                ' For a listed word the second-to-last letter is coloured, e.g. index 1 of a
                ' three-letter word ending in er; list_ers words colour the letter before "rs".
                debut = placeMots(i) + mot.Length - 2
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
            End If
            'colorier "ers"
            If list_ers.Contains(mot) Then
                debut = placeMots(i) + mot.Length - 3
                colorier(debut, 1, phoneme.CouleurAI.BackColor)
            End If
JusquACeLa:
Suivant1:
        Next
    End Sub

#End Region

#Region "eue"


#End Region

#Region "euil"
    ''' <summary>
    ''' Colours eu groups in CouleurE, then cueil/gueil groups, then the single word "monsieur".
    ''' </summary>
    Sub traitementEu()

        ' <summary>
        'Colorie les occurences des "eu", "eû" ; cf DicFr.doc
        '</summary>
        Dim i As Integer
        Dim mot As String
        Dim son As String
        Dim debut As Long
        'colorier
        Dim ce_eu As String = "eu|oeu|œu"
        Dim ce_uei As String = "[cg]uei"

        For i = 0 To UBound(mots)
            mot = mots(i)
            ' A word that is exactly eu is skipped entirely.
            m = System.Text.RegularExpressions.Regex.Match(mot, "\beu\b", RegexOptions.IgnoreCase)

            If m.Success = True Then
                GoTo Suivant
            End If

            ' At the same start, alternation tries eu before oeu, but in "boeuf" the match begins
            ' at the o, so oeu matches at 1 and three letters are coloured; eu and œu colour two.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_eu, RegexOptions.IgnoreCase)


            While m.Success = True
                debut = m.Index
                debut = debut + placeMots(i)

                son = Mid(mot, m.Index + 1, 1)

                If son = "o" Then
                    colorier(debut, 3, phoneme.CouleurE.BackColor)
                Else
                    colorier(debut, 2, phoneme.CouleurE.BackColor)
                End If
                m = m.NextMatch()
            End While
            ' debut points at the u; after g, as in "orgueil", only the e one place further is
            ' coloured, while after c, as in "cueillir", u and e are both coloured.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_uei, RegexOptions.IgnoreCase)
            While m.Success = True
                debut = m.Index + 1
                debut = debut + placeMots(i)

                son = Mid(mot, m.Index + 1, 1)

                If son = "g" Then
                    colorier(debut + 1, 1, phoneme.CouleurE.BackColor)
                Else
                    colorier(debut, 2, phoneme.CouleurE.BackColor)
                End If
                m = m.NextMatch()
            End While

            ' Colours "on" at index 1 in the eu colour, in addition to the eu already coloured
            ' above.
            If mot = "monsieur" Then
                debut = placeMots(i) + 1
                colorier(debut, 2, phoneme.CouleurE.BackColor)

            End If
Suivant:


        Next
    End Sub
    ''' <summary>
    ''' Colours il/ill/ll groups in CouleurAIL through three overlapping patterns, skipping
    ''' "tranquille" and adding "cheville".
    ''' </summary>
    Sub traitementIl()
        ' <summary>
        '"euille": mots en "uille", "euil", "eille" sauf que, cravache (ch=k) et alléchant (allélucha. Le "she" de dauphin = "sh" ; voir anglais.doc & c'est le son "j")
        ' </summary>
        Dim i As Integer
        Dim mot As String
        Dim debut As Long
        'colorier
        Dim ce_il As String = "[aeuœ]il"
        Dim ce_ill As String = "[aeuœ]ill"
        Dim ce_lle As String = "[^aeéèêouv]ill"
        'colorier
        Dim ce_qlle As String = "tranquille"
        For i = 0 To UBound(mots)

            mot = mots(i)
            ' Any word containing "tranquille" gets none of these colours.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_qlle, RegexOptions.IgnoreCase)

            If m.Success = True Then
                'Ici rien
                GoTo JusquACeLa
            End If

            m = System.Text.RegularExpressions.Regex.Match(mot, ce_il, RegexOptions.IgnoreCase)
            While m.Success = True
                ' The vowel before il is in the match, so il starts at index + 1: "travail"
                ' matches ail at 4 and colours il at 5.
                debut = m.Index + 1
                debut = debut + placeMots(i)
                colorier(debut, 2, phoneme.CouleurAIL.BackColor)
                m = m.NextMatch()
            End While
            ' Colours the three letters ill; a word like "travaille" is hit by both this rule and
            ' the il rule.
            m = System.Text.RegularExpressions.Regex.Match(mot, ce_ill, RegexOptions.IgnoreCase)
            While m.Success = True
                debut = m.Index + 1
                debut = debut + placeMots(i)
                colorier(debut, 3, phoneme.CouleurAIL.BackColor)
                m = m.NextMatch()
            End While

            m = System.Text.RegularExpressions.Regex.Match(mot, ce_lle, RegexOptions.IgnoreCase)
            While m.Success = True
                ' The match begins one letter before ill, so ll is at index + 2: "fille" matches
                ' fill at 0 and colours ll at 2; a v before ill is excluded.
                debut = m.Index + 2
                debut = debut + placeMots(i)
                colorier(debut, 2, phoneme.CouleurAIL.BackColor)
                m = m.NextMatch()
            End While

            ' Colours the ll of "cheville", which the v exclusion above leaves out; index + 5 is
            ' its first l.
            m = System.Text.RegularExpressions.Regex.Match(mot, "cheville", RegexOptions.IgnoreCase)
            If m.Success = True Then
                debut = m.Index + 5
                debut = debut + placeMots(i)
                colorier(debut, 2, phoneme.CouleurAIL.BackColor)
            End If
JusquACeLa:
        Next
    End Sub


#End Region

End Module
