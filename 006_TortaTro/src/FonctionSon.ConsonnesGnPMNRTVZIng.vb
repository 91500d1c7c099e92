' Colors the letters that spell consonant sounds in the text. For each word in mots, regex
' patterns find letter groups for GN, P, M, N, R, T, V, Z and a final ING. Each match's in-word
' index is turned into a text offset by adding placeMots(i), then passed to colorier with a length
' of 1 or 2 and the BackColor of the matching phoneme.CouleurX control. Every routine reuses the
' module-level Match variable m, and traitementT also uses m2, rebuilding it for each pattern.
' Exceptions come from word lists and hard-coded words that skip either a whole word or a single
' match.
Imports System.Text.RegularExpressions
Partial Module FonctionSon

    ''' <summary>
    ''' Colors every "gn" pair in a word as two letters, unless the word is one of the six listed
    ''' words.
    ''' </summary>
    Sub traitementGN()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "gn", RegexOptions.IgnoreCase)
            While m.Success
                ' The check sits inside the loop but still applies to the whole word, because it
                ' exits at the first match, before anything is colored.
                If mot = "stagnant" Or mot = "diagnostic" Or mot = "agnostique" Then
                    Exit While
                End If
                If mot = "stagnants" Or mot = "diagnostics" Or mot = "agnostiques" Then
                    Exit While
                End If
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurGN.BackColor)
                m = m.NextMatch
            End While

        Next
    End Sub

    ''' <summary>
    ''' Handles single p and doubled pp separately; a p followed by h is never colored here.
    ''' </summary>
    Sub traitementP()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            ' The class needs a following character, so a p at the end of a word is not matched.
            ' Only the p itself is colored.
            m = Regex.Match(mot, "p[^hp]", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurP.BackColor)
                m = m.NextMatch
            End While
            ' The two patterns can overlap. In "appel", "pe" colors index 2 and "pp" colors
            ' indexes 1–2, so the second p is colored twice with the same color.
            m = Regex.Match(mot, "pp", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurP.BackColor)
                m = m.NextMatch
            End While
        Next
    End Sub

    ''' <summary>
    ''' None of the four patterns matches a vowel followed by m and then a consonant, so such an m
    ''' is left uncolored.
    ''' </summary>
    Sub traitementM()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            ' Uses If rather than While, so only the first word-initial m is colored.
            m = Regex.Match(mot, "\bm[aâàeéèêiîïoôuùûy]", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurM.BackColor)
                m = m.NextMatch
            End If
            ' The lookahead leaves the following vowel unconsumed, so it can lead the next match.
            ' In "amima" both m's are found; a consuming pattern would take "ami" and miss the m
            ' at index 3. Index + 1 skips the leading vowel to reach the m.
            m = Regex.Match(mot, "[aâàeéèêiîïoôuùûy]m(?=[aâàeéèêiîïoôuùûy])|[aâàeéèêiîïoôuùûy]m\b", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurM.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "mm", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurM.BackColor)
                m = m.NextMatch
            End While
            ' m is not in the consonant class, so doubled m is left to the "mm" pattern above.
            m = Regex.Match(mot, "[bcdfghjklnpqrstvwxz]m", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurM.BackColor)
                m = m.NextMatch
            End While
        Next
    End Sub

    ''' <summary>
    ''' A word that is a lone n is colored and all other N rules are skipped for it. Otherwise
    ''' several patterns color an n at word start before a vowel, between vowels, doubled, after m,
    ''' after most consonants, or before h plus a vowel.
    ''' </summary>
    Sub traitementN()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "\bn\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurN.BackColor)
            Else
                ' Only the first word-initial match is taken.
                m = Regex.Match(mot, "\bn[aâàeéèêiîïoôuùûœy]", RegexOptions.IgnoreCase) 'N apres vide
                If m.Success Then
                    Dim position As Long = m.Index
                    position += placeMots(i)
                    colorier(position, 1, phoneme.CouleurN.BackColor)
                End If

                ' The lookahead keeps the next vowel available for a following match. The leading
                ' vowel class has no œ, although the lookahead class does.
                m = Regex.Match(mot, "[aàâeéèêiîïoôuùûy]n(?=[aàâeéèêiîïoôuùûœy])", RegexOptions.IgnoreCase) 'N entre voyelles
                While m.Success
                    Dim position As Long = m.Index + 1
                    position += placeMots(i)
                    colorier(position, 1, phoneme.CouleurN.BackColor)
                    m = m.NextMatch
                End While

                m = Regex.Match(mot, "nn", RegexOptions.IgnoreCase) 'Nn
                While m.Success
                    Dim position As Long = m.Index
                    position += placeMots(i)
                    colorier(position, 2, phoneme.CouleurN.BackColor)
                    m = m.NextMatch
                End While

                m = Regex.Match(mot, "mn", RegexOptions.IgnoreCase) 'mn
                While m.Success
                    Dim position As Long = m.Index + 1
                    position += placeMots(i)
                    colorier(position, 1, phoneme.CouleurN.BackColor)
                    m = m.NextMatch
                End While


                ' g, m and n are left out of the class. gn is handled by traitementGN, while mn
                ' and nn have their own patterns above.
                m = Regex.Match(mot, "[bcdfhjklpqrstvwxz]n", RegexOptions.IgnoreCase) 'N apres consonne sauf m
                While m.Success
                    Dim position As Long = m.Index + 1
                    position += placeMots(i)
                    colorier(position, 1, phoneme.CouleurN.BackColor)
                    m = m.NextMatch
                End While

                ' Only the n of "nh" is colored, not the h.
                m = Regex.Match(mot, "nh[aàâeéèêiîïoôuùûœy]", RegexOptions.IgnoreCase) 'NH
                While m.Success
                    Dim position As Long = m.Index
                    position += placeMots(i)
                    colorier(position, 1, phoneme.CouleurN.BackColor)
                    m = m.NextMatch
                End While
            End If
        Next
    End Sub


    ''' <summary>
    ''' Colors r before a vowel or a consonant, doubled r, and a word-final r. A final r after e is
    ''' colored only for words in list_er.
    ''' </summary>
    Sub traitementR()
        Dim ch_e As String
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "r[aàâeéêèëiîïoöôuùûüy]", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurR.BackColor)
                m = m.NextMatch
            End While

            ' h and r are not in the class, so rr is left to the two patterns below.
            m = Regex.Match(mot, "r[bcdfghjklmnpqstvwxz]", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurR.BackColor)
                m = m.NextMatch
            End While

            ' Only the second r is colored. In "terre", "err" is found at index 1, so the offset
            ' is 3 with a length of 1.
            m = Regex.Match(mot, "err", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 2
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurR.BackColor)
                m = m.NextMatch
            End While
            ' Both r's are colored (index + 1, length 2). The pattern needs a preceding non-e
            ' character, so a word that starts with rr is not matched.
            m = Regex.Match(mot, "[^e]rr", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurR.BackColor)
                m = m.NextMatch
            End While
            ' Only the first match is examined, and Continue For ends the processing of this word.
            m = Regex.Match(mot, "r\b", RegexOptions.IgnoreCase)
            If m.Success Then
                ' Mid is 1-based, so Mid(mot, m.Index, 1) reads the letter just before the r. In
                ' "parler" the r is at index 5 and Mid returns "e". The guard is needed because
                ' Mid throws when its start is 0.
                If m.Index > 0 Then
                    ch_e = Mid(mot, m.Index, 1)
                    If ch_e = "e" And Not list_er.Contains(mot) Then Continue For
                End If
                If mot = "monsieur" Or mot = "Monsieur" Or mot = "messieurs" Then Continue For
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurR.BackColor)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Words containing the four listed stems are skipped entirely. For the others, t is colored in
    ''' many contexts, and each "ti" is checked against the letters around it.
    ''' </summary>
    Sub traitementT()
        Dim ch1, ch2, ch3 As String
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "facétie|balbutie|idiotie|initie", RegexOptions.IgnoreCase)
            If m.Success Then Continue For
            ' Only the first word-initial ts or tw is colored.
            m = Regex.Match(mot, "\bts|\btw", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End If

            ' Only the t of "th" is colored.
            m = Regex.Match(mot, "th", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While
            ' Plain i is missing from the class, so every "ti" goes through the checks in the next
            ' loop.
            m = Regex.Match(mot, "t[aàâeéêèëîïoöôuùûüy]", RegexOptions.IgnoreCase) 'T
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While
            ' Each ti match is either colored or skipped with NextMatch plus Continue While. Only
            ' the t is colored.
            m = Regex.Match(mot, "ti", RegexOptions.IgnoreCase) 'Ti
            While m.Success
                ' For these four words the empty branch skips all checks, so each of their ti
                ' pairs is colored.
                If mot = "aplatie" Or mot = "aplaties" Or mot = "abruties" Or mot = "abrutie" Then
                Else
                    ' These tests look at the whole word, so every ti in a word containing
                    ' "nuptial" or "quotien" is skipped.
                    m2 = Regex.Match(mot, "nuptial", RegexOptions.IgnoreCase)
                    If m2.Success Then
                        m = m.NextMatch
                        Continue While
                    End If
                    m2 = Regex.Match(mot, "quotien", RegexOptions.IgnoreCase)
                    If m2.Success Then
                        m = m.NextMatch
                        Continue While
                    End If
                    Dim verifierE As Boolean = True
                    ' This runs only when at least two characters follow "ti". Mid(mot, m.Index +
                    ' 3, 2) reads them: in "nation", ti is at index 2 and ch1 = "on".
                    If m.Index < mot.Length - 3 Then
                        ch1 = Mid(mot, m.Index + 3, 2)
                        ' ch2 is the letter before the t. After "tion", the t is colored only when
                        ' that letter is s, as in "question"; in "nation" it is "a", so the t is
                        ' skipped.
                        If ch1 = "on" AndAlso m.Index > 0 Then
                            ch2 = Mid(mot, m.Index, 1)
                            If ch2 <> "s" Then
                                m = m.NextMatch
                                Continue While
                            End If
                            verifierE = False
                        ElseIf ch1 = "el" Then
                            m = m.NextMatch
                            Continue While
                        ElseIf ch1 = "eu" Then
                            m = m.NextMatch
                            Continue While
                        ElseIf ch1 = "er" Then
                            verifierE = False
                        End If
                    End If
                    ' Checks a single e right after ti. It requires a letter before the t, because
                    ' Mid cannot take a start of 0. Mid returns an empty string past the end of
                    ' the word.
                    If verifierE AndAlso (m.Index <= mot.Length - 2 And m.Index > 0) Then
                        ch3 = Mid(mot, m.Index + 3, 1)
                        If ch3 = "e" Then
                            ch2 = Mid(mot, m.Index, 1)

                            ' Skipped when the letter before the t is a, c or p. It is also
                            ' skipped when that letter is é and the word ends in "étie".
                            If ch2 = "a" Or ch2 = "c" Or ch2 = "p" Then
                                m = m.NextMatch
                                Continue While
                            ElseIf ch2 = "é" And m.Index = mot.Length - 3 Then
                                m = m.NextMatch
                                Continue While
                            End If
                            ' In "minutie", ti is at 4, ch2 = "u" and ch1 = "n", so the t is
                            ' skipped. A u or i preceded by a or o keeps the t colored.
                            If m.Index > 1 Then
                                ch2 = Mid(mot, m.Index, 1)
                                ch1 = Mid(mot, m.Index - 1, 1)
                                If (ch2 = "u" Or ch2 = "i") AndAlso (Not (ch1 = "a") And Not (ch1 = "o")) Then
                                    m = m.NextMatch
                                    Continue While
                                End If
                            End If
                        End If

                    End If
                End If
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While

            ' h, s and t are left out of the class because th, ts and tt have their own rules.
            m = Regex.Match(mot, "t[bcdfgjklmnpqrvwxz]", RegexOptions.IgnoreCase)
            While m.Success  'T
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While
            ' Only the second t of "ett" is colored (index + 2).
            m = Regex.Match(mot, "ett", RegexOptions.IgnoreCase)
            While m.Success  'tt
                Dim position As Long = m.Index + 2
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While
            ' In "patte", "att" is found at index 1, so the offset is 2 with a length of 2,
            ' covering both t's.
            m = Regex.Match(mot, "[^e]tt", RegexOptions.IgnoreCase)
            While m.Success  'tt
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurT.BackColor)
                m = m.NextMatch
            End While
            ' A final t (or ts) after a letter other than c or p is colored only for words in
            ' liste_Tfinal. For any other word, Continue For also skips the two checks below.
            m = Regex.Match(mot, "[^cp]t\b|[^cp]ts\b", RegexOptions.IgnoreCase)
            If m.Success Then  'tfinal
                If Not liste_Tfinal.Contains(mot) Then Continue For
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
            End If
            ' This is the reverse rule: a final ct or pt is colored unless the word is "instinct"
            ' or in liste_ECTfinal.
            m = Regex.Match(mot, "[cp]t\b", RegexOptions.IgnoreCase) 'ECTfinal
            If m.Success Then
                If mot = "instinct" Then Continue For
                If liste_ECTfinal.Contains(mot) Then Continue For
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
            End If
            ' Colors a word that is a lone t.
            m = Regex.Match(mot, "\bt\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurT.BackColor)
            End If

        Next
    End Sub


    ''' <summary>
    ''' Colors every v, and the w of words starting with "wagon".
    ''' </summary>
    Sub traitementV()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "v", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurV.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(mot, "\bwagon", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurV.BackColor)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Colors s between vowels, s in a vowel-sh-vowel group, the s of "ansi", z before a letter,
    ''' zz, the x of six/dix and xiè, and the z of gaz and fez.
    ''' </summary>
    Sub traitementZ()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            ' The lookahead leaves the second vowel free to start the next match. Index + 1 is the
            ' s.
            m = Regex.Match(mot, "[aeéèêiîïoôuùûy]s(?=[aeéèêiîïoôuùûy])", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
                m = m.NextMatch
            End While
            ' The whole group is consumed, but only the s is colored.
            m = Regex.Match(mot, "[aeéèêiîïoôuùûy]sh[aeéèêiîïoôuùûy]", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
                m = m.NextMatch
            End While
            ' Index + 2 points to the s of "ansi".
            m = Regex.Match(mot, "ansi", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index + 2
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
                m = m.NextMatch
            End While
            ' A letter must follow the z, so a word-final z is not matched here; gaz and fez are
            ' handled below. In zz, the first z also matches here.
            m = Regex.Match(mot, "z[a-zéèêïîôùûy]", RegexOptions.IgnoreCase)
            While m.Success
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
                m = m.NextMatch
            End While
            ' Only the first zz is colored.
            m = Regex.Match(mot, "zz", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurZ.BackColor)
            End If
            ' Index + 2 points to the x of a word starting with six or dix.
            m = Regex.Match(mot, "\bsix|\bdix", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index + 2
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
            End If
            m = Regex.Match(mot, "xiè", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
            End If
            ' Index + 2 is the z of gaz or fez, a word-final z that the pattern above cannot
            ' reach.
            m = Regex.Match(mot, "\bgaz\b|\bfez\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index + 2
                position += placeMots(i)
                colorier(position, 1, phoneme.CouleurZ.BackColor)
            End If

        Next
    End Sub

    ''' <summary>
    ''' For a word ending in "ing", colors the two letters "ng" (index + 1, length 2) with
    ''' CouleurING.
    ''' </summary>
    Sub traitementIng()
        For i = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "ing\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim position As Long = m.Index + 1
                position += placeMots(i)
                colorier(position, 2, phoneme.CouleurING.BackColor)
            End If
        Next
    End Sub

End Module
