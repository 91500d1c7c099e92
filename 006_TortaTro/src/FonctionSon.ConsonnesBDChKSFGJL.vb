' Colors the consonant sounds of a text, one consonant sound per routine, by running regular
' expressions over each word of `mots`. The in-word match index plus `placeMots(i)` gives a
' position in the whole text, and `colorier(position, length, color)` is then called with a color
' from `phoneme`. The two arrays must be filled in parallel before any routine runs. The
' module-level `m` (and `m2` in the S routine) are shared `Match` variables, overwritten by each
' pattern in turn. Spans can overlap, so a later pass issues its call after an earlier one for the
' same letters, and word lists such as `liste_chK` or `liste_Sfinal` select exceptions by
' whole-word equality.
Imports System.Text.RegularExpressions
Imports System.Speech.Synthesis

Partial Module FonctionSon
#Region "traitements lettres"
#Region "B"
    ''' <summary>
    ''' Colors each b followed by a different character, then both letters of bb before a vowel,
    ''' then a one-letter word b. For "abbé", b[^b] matches only at index 2 ("bé"), and bb plus a
    ''' vowel matches at 1, giving spans 2 of length 1 and 1 of length 2.
    ''' </summary>
    Sub traitementB()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            'b
            m = Regex.Match(mot, "b[^b]", RegexOptions.IgnoreCase)
            While m.Success  ' cas b
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurB.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "bb[a-zâàäôöûùüéèêëîï]", RegexOptions.IgnoreCase)
            While m.Success  ' cas bb
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurB.BackColor)
                m = m.NextMatch
            End While
            ' Needed because a lone b has no following character for the first pattern.
            m = Regex.Match(mot, "\bb\b", RegexOptions.IgnoreCase)
            If m.Success Then  ' cas mot b "B"
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurB.BackColor)
            End If
        Next
    End Sub
#End Region
#Region "D"
    ''' <summary>
    ''' Colors each d followed by a non-d, then the first d of every dd as its own span. In
    ''' "addition" the spans are 1 (from dd) and 2 (from "di"), each of length 1.
    ''' </summary>
    Sub traitementD()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            'd
            m = Regex.Match(mot, "d[^d]", RegexOptions.IgnoreCase)
            While m.Success  ' cas d 
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurD.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "dd", RegexOptions.IgnoreCase)
            While m.Success  ' cas dd
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurD.BackColor)
                m = m.NextMatch
            End While
        Next
    End Sub
#End Region
#Region "Ch"
    Sub traitementCh()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            ' The character after ch is consumed but not colored, since the span length is 2. ch
            ' before l or r is left to traitementK.
            m = Regex.Match(mot, "ch[^lr]|ch\b|\bsh|sh\b", RegexOptions.IgnoreCase)
            While m.Success  ' cas ch 
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurCH.BackColor)
                m = m.NextMatch
            End While
            ' sch gets a three-letter span starting at the s.
            m = Regex.Match(mot, "sch", RegexOptions.IgnoreCase)
            While m.Success  ' cas sch 
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 3, phoneme.CouleurCH.BackColor)
                m = m.NextMatch
            End While
        Next
    End Sub
#End Region
#Region "K"
    ''' <summary>
    ''' Colors hard c, k and q, then doubled or digraph spellings, then ch spelled with a K sound. A
    ''' word may be skipped entirely by three early exits.
    ''' </summary>
    Sub traitementK()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            ' Words in liste_ECTfinal, and the two instinct forms, receive no K coloring at all.
            If liste_ECTfinal.Contains(mot) Then Continue For
            If mot = "instinct" Or mot = "instincts" Then Continue For
            m = Regex.Match(mot, "\bc\b", RegexOptions.IgnoreCase)
            ' A one-letter word c is left to traitementS, which colors it as S.
            If m.Success Then Continue For
            ' Each alternative colors only its first letter: hard c before a back vowel or œ,
            ' final c, every k and q, c before a consonant, and c in cu before e, i or y.
            m = Regex.Match(mot, "c[aâàäoôöuûùüœ]|c\b|k|q|cu[eiy]|c[bdfgjlmnprstvwxz]", RegexOptions.IgnoreCase)
            While m.Success  ' cas c k
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurK.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "cc[aâàäoôöuûùülr]|ck|cq", RegexOptions.IgnoreCase)
            While m.Success  ' cas c cc (orthographe française)
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurK.BackColor)
                m = m.NextMatch
            End While
            ' Before a front vowel only the first c is colored as K; the second is colored as S by
            ' traitementS.
            m = Regex.Match(mot, "cc[eéèêëiy]", RegexOptions.IgnoreCase)
            While m.Success  ' cas c cc (orthographe française)
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurK.BackColor)
                m = m.NextMatch
            End While
            ' The span starts at the x, so in "excès" index 1 is colored as K.
            m = Regex.Match(mot, "xc[eéèêëiy]", RegexOptions.IgnoreCase)
            While m.Success  ' cas c cc (orthographe française)
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurK.BackColor)
                m = m.NextMatch
            End While
            ' ch before l or r gets a two-letter K span, the case excluded in traitementCh.
            m = Regex.Match(mot, "ch[lr]", RegexOptions.IgnoreCase)
            While m.Success  ' cas c cc (orthographe française)
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurK.BackColor)
                m = m.NextMatch
            End While
            Dim a As Integer
            ' A single trailing s is removed so a plural matches its singular entry in liste_chK.
            ' The removed letter is at the end, so m.Index below is still valid for the original
            ' word.
            a = mot.LastIndexOf("s")
            If a = mot.Length - 1 Then
                mot = Mid(mot, 1, mot.Length - 1)
            End If
            ' For listed words only the first ch is colored, as a two-letter K span.
            If liste_chK.Contains(mot) Then
                m = Regex.Match(mot, "ch", RegexOptions.IgnoreCase)

                If m.Success Then
                    v2 = m.Index
                    v2 = v2 + placeMots(i)
                    colorier(v2, 2, phoneme.CouleurK.BackColor)
                End If
            End If
        Next
    End Sub
#End Region
#Region "S"
    ''' <summary>
    ''' A one-letter word s or c is colored and nothing else runs for it. Other words go through
    ''' passes for ç and soft c, s next to consonants, ss, sc, x in six/dix, final s, and t
    ''' pronounced as S.
    ''' </summary>
    Sub traitementS()
        For i = 0 To UBound(mots)
            Dim s, s2, mot As String
            Dim v2 As Long
            mot = mots(i)
            m = Regex.Match(mot, "\bs\b|\bc\b", RegexOptions.IgnoreCase)
            If m.Success Then  ' cas mot s "S", déplacé pour le faire hors ss de mots
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurS.BackColor)
            Else
                ' Each alternative colors one letter: ç before a, o or u, c before a front vowel,
                ' or a word-initial s.
                m = Regex.Match(mot, "ç[aou]|c[eéèêiîïy]|\bs", RegexOptions.IgnoreCase)
                While m.Success  ' cas ç ()
                    v2 = m.Index
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurS.BackColor)
                    m = m.NextMatch
                End While
                ' The s is the middle of the three matched characters, hence Index + 1. An s
                ' between two vowels is not matched because the first and last characters cannot
                ' both be vowels.
                m = Regex.Match(mot, "[^aeéèêëiouy]s[aeéèêëiouy]|[aeéèêëiouy]s[^aeéèêëiouy]|[bcdfghjklmnpqrtvwxz]s[bcdfghjklmnpqrtvwxz]", RegexOptions.IgnoreCase)  'cas s seul encadré
                While m.Success  ' cas s seul encadré
                    ' m2 here is the module-level variable. Any word containing "ansi", or equal
                    ' to "est", skips every match of this loop whichever s was found.
                    m2 = Regex.Match(mot, "ansi|\best\b", RegexOptions.IgnoreCase)
                    If m2.Success Then GoTo suivEncadre
                    v2 = m.Index + 1
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurS.BackColor)
suivEncadre:
                    m = m.NextMatch
                End While

                ' Index + 1 skips the leading vowel, and the span of length 2 covers both s.
                m = Regex.Match(mot, "[aeéèêëiouy]ss[aeéèêëiouy]", RegexOptions.IgnoreCase)
                While m.Success  '  cas ss
                    v2 = m.Index + 1
                    v2 = v2 + placeMots(i)
                    colorier(v2, 2, phoneme.CouleurS.BackColor)
                    m = m.NextMatch
                End While
                m = Regex.Match(mot, "sc[eéèêiîïy]", RegexOptions.IgnoreCase)
                While m.Success  '  "sc" en ss
                    v2 = m.Index
                    v2 = v2 + placeMots(i)
                    colorier(v2, 2, phoneme.CouleurS.BackColor)
                    m = m.NextMatch
                End While

                ' Only the first occurrence is handled. Offset 2 is the x, so "dix" at text
                ' position 10 colors position 12, and "dixième" is covered too.
                m = Regex.Match(mot, "six|dix", RegexOptions.IgnoreCase)
                If m.Success Then  ' cas  six, dix
                    v2 = m.Index + 2
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurS.BackColor)
                End If
                ' Offset 5 of "coccyx" is its final x.
                If mot = "coccyx" Then  ' exception coccyx
                    v2 = placeMots(i) + 5
                    colorier(v2, 1, phoneme.CouleurS.BackColor)
                End If
                ' The words "es", "des", "les", "mes", "tes", "ses" and "ces" stop here, so
                ' neither their final s nor the t rules below are applied.
                m = Regex.Match(mot, "\bes\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    Continue For
                End If
                m = Regex.Match(mot, "\b[dlmtsc]es\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    Continue For
                End If
                ' A final s is colored only for "tous", unless the next word is in list_tous, or
                ' for words listed in liste_Sfinal.
                m = Regex.Match(mot, "s\b", RegexOptions.IgnoreCase)
                If m.Success Then  ' cas s en fin de mot
                    If mot = "tous" Then
                        ' The i < UBound check keeps mots(i + 1) in range for the last word.
                        If i < UBound(mots) AndAlso list_tous.Contains(mots(i + 1)) Then
                            Continue For
                        End If
                        v2 = m.Index
                        v2 = v2 + placeMots(i)
                        colorier(v2, 1, phoneme.CouleurS.BackColor)
                    End If
                    If liste_Sfinal.Contains(mot) Then  ' cas s final sonore
                        v2 = m.Index
                        v2 = v2 + placeMots(i)
                        colorier(v2, 1, phoneme.CouleurS.BackColor)
                    End If
                End If
                ' The offsets point at the t: 3 in nuptial/quotien, 4 in facétie/idiotie, 5 in
                ' balbutie. These branches are chained with Else, so the general ti rule is
                ' skipped for such words.
                m = Regex.Match(mot, "nuptial|quotien", RegexOptions.IgnoreCase)
                If m.Success Then  ' cas tien mots divers
                    v2 = m.Index + 3
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurS.BackColor)
                Else
                    m = Regex.Match(mot, "facétie|idiotie", RegexOptions.IgnoreCase)
                    If m.Success Then  ' cas tie mots divers
                        v2 = m.Index + 4
                        v2 = v2 + placeMots(i)
                        colorier(v2, 1, phoneme.CouleurS.BackColor)
                    Else
                        m = Regex.Match(mot, "balbutie", RegexOptions.IgnoreCase)
                        If m.Success Then  ' cas tie mots divers
                            v2 = m.Index + 5
                            v2 = v2 + placeMots(i)
                            colorier(v2, 1, phoneme.CouleurS.BackColor)
                        Else
                            ' Any word containing "stion" gets no t colored as S.
                            m = Regex.Match(mot, "stion", RegexOptions.IgnoreCase)  ' cas tion
                            If m.Success Then
                                Continue For
                            End If

                            ' Each ti is colored only when no rule below jumps to suivTi. Mid is
                            ' 1-based, so Mid(mot, m.Index + 3, n) reads the characters right
                            ' after "ti".
                            m = Regex.Match(mot, "ti", RegexOptions.IgnoreCase)
                            While m.Success   'cas ti (hors "stion"
                                ' These four words never have a ti colored.
                                If mot = "aplatie" Or mot = "aplaties" Or mot = "abruties" Or mot = "abrutie" Then
                                    GoTo suivTi
                                End If
                                ' True when at least two characters follow "ti". In "nation", ti
                                ' is at 2 with length 6, Mid(mot, 5, 2) = "on", and index 2 is
                                ' colored.
                                If m.Index < mot.Length - 3 Then
                                    s = Mid(mot, m.Index + 3, 2)
                                    If s = "on" Then
                                        GoTo non
                                    End If
                                    If s = "el" Then
                                        GoTo non
                                    End If
                                    If s = "eu" Then
                                        GoTo non
                                    End If
                                    If s = "er" Then
                                        GoTo suivTi
                                    End If
                                End If
                                ' The Index > 0 part guarantees a character before the t for the
                                ' Mid calls below.
                                If m.Index <= mot.Length - 2 And m.Index > 0 Then
                                    s = Mid(mot, m.Index + 3, 1)
                                    If s = "e" Then
                                        ' With 1-based Mid, start m.Index is the character just
                                        ' before the t.
                                        s2 = Mid(mot, m.Index, 1)
                                        ' The empty branch lets tie after a, c or p fall through
                                        ' to coloring.
                                        If s2 = "a" Or s2 = "c" Or s2 = "p" Then
                                        ElseIf s2 = "é" Then
                                            ' After é, tie is colored only when it ends the word.
                                            ' For "péripétie", ti is at 6 and the length is 9, so
                                            ' 6 = 9 - 3 and the t is colored.
                                            If m.Index <> mot.Length - 3 Then
                                                GoTo suivTi
                                            End If
                                        Else
                                            ' Index > 1 ensures two characters precede the t; s3
                                            ' is the one two places before it.
                                            If m.Index > 1 Then
                                                s2 = Mid(mot, m.Index, 1)
                                                Dim s3 = Mid(mot, m.Index - 1, 1)
                                                If (s2 = "u" Or s2 = "i") AndAlso (s3 = "a" Or s3 = "o") Then
                                                    GoTo suivTi
                                                End If
                                            Else
                                                GoTo suivTi
                                            End If
                                        End If
                                    Else
                                        GoTo suivTi
                                    End If
                                Else
                                    GoTo suivTi
                                End If
' Reached from on/el/eu and from the tie cases that did not jump. Only the t is colored.
non:
                                v2 = m.Index
                                v2 = v2 + placeMots(i)
                                colorier(v2, 1, phoneme.CouleurS.BackColor)
suivTi:
                                m = m.NextMatch
                            End While

                        End If
                    End If
                End If
            End If
        Next
    End Sub
#End Region
#Region "F"
    ''' <summary>
    ''' Colors every f, then ph as a two-letter span.
    ''' </summary>
    Sub traitementF()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            m = Regex.Match(mot, "f", RegexOptions.IgnoreCase)
            While m.Success  ' cas f
                ' For "clef" the jump leaves the loop and also skips the ph pass for that word.
                If mot = "clef" Then GoTo outsd
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurF.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "ph", RegexOptions.IgnoreCase)
            While m.Success  ' cas ph
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurF.BackColor)
                m = m.NextMatch
            End While
outsd:
        Next
    End Sub
#End Region
#Region "G"
    ''' <summary>
    ''' Colors hard g, gu before a front vowel, gg, the c of "second…" words, and a listed final g.
    ''' </summary>
    Sub traitementG()
        For i = 0 To UBound(mots)
            Dim mot, m2 As String  ' a exetrioser (doigt)
            Dim v2 As Long
            mot = mots(i)
            m = Regex.Match(mot, "g[aâoôuù]|g[^aâoôeéèêëiouùng]", RegexOptions.IgnoreCase)
            While m.Success  ' cas g nonabiale
                ' For "doigt" the jump skips every remaining G rule, including the final-g list.
                If mot = "doigt" Then GoTo prochain
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurG.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "gu[eéèêëiîï]", RegexOptions.IgnoreCase)
            While m.Success  ' cas g +u
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurG.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "gg", RegexOptions.IgnoreCase)
            While m.Success  ' cas g +u
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurG.BackColor)
                m = m.NextMatch
            End While
            ' Mid returns the whole word when it is shorter than six letters, so only words
            ' starting with "second" pass. The first c found, at index 2, is colored as G.
            m = Regex.Match(mot, "c", RegexOptions.IgnoreCase)
            If m.Success Then
                m2 = Mid(mot, 1, 6)
                If m2 = "second" Then ' cas mot "seconde"
                    v2 = m.Index
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurG.BackColor)
                End If
            End If


            ' A final g is colored only for words in liste_Gfinal.
            m = Regex.Match(mot, "g\b", RegexOptions.IgnoreCase)
            If m.Success Then
                If liste_Gfinal.Contains(mot) Then
                    v2 = m.Index
                    v2 = v2 + placeMots(i)
                    colorier(v2, 1, phoneme.CouleurG.BackColor)  '' cas g final sonore
                End If
            End If
prochain:
        Next
    End Sub
#End Region
#Region "J"
    ''' <summary>
    ''' Colors j and soft g (before a front vowel or y) with one letter, then ge before a back vowel
    ''' with two. In "mangeons", the first pass colors index 3 with length 1, and the second
    ''' recolors index 3 with length 2.
    ''' </summary>
    Sub traitementJ()
        For i = 0 To UBound(mots)
            Dim mot As String
            Dim v2 As Long
            mot = mots(i)
            m = Regex.Match(mot, "g[eéèêëiïîy]|j", RegexOptions.IgnoreCase)
            While m.Success  'cas j (et  g+ i,é, è,e,ê,ë,y doux )
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurJ.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "ge[aâoôuù]", RegexOptions.IgnoreCase)
            While m.Success  ' cas g +e dur
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurJ.BackColor)
                m = m.NextMatch
            End While
        Next
    End Sub
#End Region
#Region "L"
    ''' <summary>
    ''' Colors an initial l, a single l between non-l characters, l in uil, some or all ll
    ''' spellings, and a final l. After ai, ei or ui the l is skipped.
    ''' </summary>
    Sub traitementL()
        For i = 0 To UBound(mots)
            Dim mot, s As String
            Dim v2 As Long
            mot = mots(i)
            m = Regex.Match(mot, "\bl", RegexOptions.IgnoreCase)  ' mot commençant par L
            If m.Success Then
                v2 = m.Index
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurL.BackColor)
                m = m.NextMatch
            End If
            ' The lookahead leaves the following character unconsumed, so it can act as the
            ' leading [^l] of the next match. It also requires a following character, so a final l
            ' is left to the last loop.
            m = Regex.Match(mot, "[^l]l(?=[^l])", RegexOptions.IgnoreCase)
            While m.Success  ' cas ll encadré
                If m.Index >= 2 Then
                    ' With 1-based Mid, start m.Index gives the two characters before the l. The
                    ' check runs only when the match starts at index 2 or later.
                    s = Mid(mot, m.Index, 2)
                    If s = "ai" Or s = "ei" Or s = "ui" Then
                        GoTo suiv
                    End If
                End If
                v2 = m.Index + 1
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurL.BackColor)
suiv:
                m = m.NextMatch
            End While
            ' Offset 3 is the l of uil, which is skipped after o or e and before a second l.
            m = Regex.Match(mot, "[^oe]uil[^l]", RegexOptions.IgnoreCase)
            While m.Success  ' vv casserole (convention orthographique wiki)
                v2 = m.Index + 3
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurL.BackColor)
                m = m.NextMatch
            End While
            ' ill is colored, both l from Index + 1, only in the listed words.
            m = Regex.Match(mot, "ill", RegexOptions.IgnoreCase)
            While m.Success  ' vv casserole (convention orthographique wiki)
                If mot = "grill" Or mot = "ville" Or mot = "villes" Then
                    v2 = m.Index + 1
                    v2 = v2 + placeMots(i)
                    colorier(v2, 2, phoneme.CouleurL.BackColor)
                End If
                m = m.NextMatch
            End While
            ' Both letters of ll are colored after any letter except i.
            m = Regex.Match(mot, "[^i]ll", RegexOptions.IgnoreCase)
            While m.Success  ' vv casserole (convention orthographique wiki)
                v2 = m.Index + 1
                v2 = v2 + placeMots(i)
                colorier(v2, 2, phoneme.CouleurL.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "[^l]l\b", RegexOptions.IgnoreCase)
            While m.Success  ' vv casserole (convention orthographique wiki)
                If m.Index >= 1 Then
                    ' In "travail", "il" matches at 5, and Mid(mot, 5, 2) = "ai", so the final l
                    ' is not colored.
                    s = Mid(mot, m.Index, 2)

                    If s = "ai" Or s = "ei" Or s = "ui" Then
                        GoTo gg
                    End If
                End If
                v2 = m.Index + 1
                v2 = v2 + placeMots(i)
                colorier(v2, 1, phoneme.CouleurL.BackColor)
gg:
                m = m.NextMatch
            End While
        Next
    End Sub
#End Region
#End Region
End Module
