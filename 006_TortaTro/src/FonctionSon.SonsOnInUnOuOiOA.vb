' Colours, in the editor's text, the letters that spell each vowel sound handled here: on, in, un,
' ou, oi, o and a, with one routine per sound. Every routine walks the shared word array mots and
' runs regular expressions over each word. It turns a match position inside the word into a
' position in the whole text by adding placeMots at the same index, so placeMots must hold each
' word's starting offset. colorier then paints a given number of characters from that position
' with the BackColor of the matching phoneme colour. Match results go into the module-level m and
' m2, which each routine overwrites. Hard-coded word tests handle spellings the general patterns
' miss or misread.
Option Strict Off

Imports System.Text.RegularExpressions

Partial Module FonctionSon
    ''' <summary>
    ''' Colours "on"/"om" when a consonant or the end of the word follows; a pattern may take a
    ''' third character, but only the first two letters are painted.
    ''' </summary>
    Sub traitementOn()
        Dim chaine, aphone As String
        Dim i As Integer
        Dim j As Long
        ' The negated classes hold vowels plus m and n, so "bonne" and "homme" do not match here
        ' while "bonjour" and "nom" do.
        Dim cherch_oN As String = "\bon\b|on[^mnaâàäeéêèëiïoôöuûùy]|on\b|om[^mnaâàäeéêèëiïoôöuûùy]|om\b"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, cherch_oN, RegexOptions.IgnoreCase)
            While m.Success
                ' Continue For leaves the While and goes straight to the next word, so nothing in
                ' this exact word is coloured by this routine.
                If chaine = "monsieur" Then Continue For
                j = m.Index
                ' Mid is 1-based, so passing the 0-based m.Index reads the letter just before the
                ' match; at index 0 there is none and aphone is empty. Example: in "lion" the
                ' match is at 2, Mid gives "i" and the pair stays uncoloured.
                If j > 0 Then aphone = Mid(chaine, j, 1) Else aphone = ""
                If aphone <> "i" Then
                    'colorier cette lettre
                    j += placeMots(i)
                    colorier(j, 2, phoneme.CouleurON.BackColor)
                End If
                m = m.NextMatch
            End While
            'Traitement du mot "on" aux pluriels
            m = Regex.Match(chaine, "[^o]om[bpt]|[^o]om\b", RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index + 1
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurON.BackColor)
                m = m.NextMatch
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Works in order: three-letter ein/ain/aim spellings, then "ïn", then two-letter in/im/yn/ym,
    ''' then a final "éen".
    ''' </summary>
    Sub traitementIn()
        Dim chaine, cherch_een, cherch_in, cherch_ein, aphone As String
        Dim i As Integer
        Dim j As Long
        cherch_in = "in\b|in[^abmnpaeéêèëïiouy]|ym[^aeéêèëiïouy]|im[b,p]|yn[^aeéêèëiïouy]|ym\b"
        cherch_ein = "ein\b|ein[^aeéêèëiïouyn]|ain\b|ain[^aeéêèëiïouyn]|aim\b|aim[^aeéêèëiïouym]"
        cherch_een = "éen\b"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, cherch_ein, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                ' All three letters are painted, so the "in" of "pain" is already coloured before
                ' the later two-letter pass reaches it.
                colorier(j, 3, phoneme.CouleurIN.BackColor)
                m = m.NextMatch
            End While
            ' Only an "ïn" followed by a consonant is coloured, two letters.
            m = Regex.Match(chaine, "ïn[bcdfgjklmpqrstvwxz]", RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurIN.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, cherch_in, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                If j > 0 Then aphone = Mid(chaine, j, 1) Else aphone = ""
                If aphone <> "o" Then
                    'colorier cette lettre
                    If j > 1 Then aphone = Mid(chaine, j - 1, 2) Else aphone = ""
                    If aphone <> "ou" Then
                        j += placeMots(i)
                        colorier(j, 2, phoneme.CouleurIN.BackColor)
                    End If
                End If
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, cherch_een, RegexOptions.IgnoreCase)
            If m.Success Then
                ' Only the first match is used; the +1 skips the "é". Example: "européen" matches
                ' at 5, so j = 6 paints "en".
                j = m.Index + 1
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurIN.BackColor)
            End If
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    Sub traitementUn()
        Dim chaine As String
        Dim i As Integer
        Dim j As Long
        ' "un" counts only before a consonant or at the end of the word, so "une" is excluded.
        Dim chch As String = "un\b|un[^mnaeéêèëiïouy]"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, chch, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurUN.BackColor)
                m = m.NextMatch
            End While
            'traitement du parfum
            If chaine = "parfum" Then
                ' Exact word only: 6 - 2 = 4, so the final "um" is painted.
                j = chaine.Length - 2
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurUN.BackColor)
            End If
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    Sub traitementOu()
        Dim chaine, aphone, chch As String
        Dim i As Integer
        Dim j As Long
        chch = "ou|oû|où"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, chch, RegexOptions.IgnoreCase)
            While m.Success
                ' Mid(chaine, m.Index + 3, 2) reads the two letters right after the matched pair
                ' (1-based position index+3 is the 0-based index+2). In "babouin" the "ou" at 3 is
                ' followed by "in", so GoTo suite skips the painting. Words of four letters or
                ' fewer never get this test.
                If chaine.Length > 4 Then
                    aphone = Mid(chaine, m.Index + 3, 2)
                    If aphone = "in" Then GoTo suite 'mot ouïn : je vouïn te reconnaître
                End If

                j = m.Index
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurOU.BackColor)
suite:
                m = m.NextMatch
            End While
            ' Only the first occurrence; the +1 skips the consonant and paints the "oo".
            m = Regex.Match(chaine, "boo|foo|poo|loo|roo", RegexOptions.IgnoreCase)
            If m.Success Then
                j = m.Index + 1
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurOU.BackColor)
            End If
            'traitement du mot shoot
            m = Regex.Match(chaine, "shoot|scooter|clown|blue", RegexOptions.IgnoreCase)
            If m.Success Then
                ' The +2 lands on the sound's letters: "oo" in "shoot" and "scooter", "ow" in
                ' "clown", "ue" in "blue".
                j = m.Index + 2
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurOU.BackColor)
            End If
            'traitement du mot interview
            m = Regex.Match(chaine, "interview", RegexOptions.IgnoreCase)
            If m.Success Then
                ' Offset 7 of "interview" is the "e" before the final "w", and only that one
                ' letter is painted.
                j = m.Index + 7
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurOU.BackColor)
            End If
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    Sub traitementOi()
        Dim chaine, chch As String
        Dim i As Integer
        Dim j As Long
        ' "oi"/"oî" is coloured unless an "n" follows; "oy" is always coloured, two letters.
        chch = "oi[^n]|oî[^n]|oi\b|oî\b|oy"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, chch, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 2, phoneme.CouleurOI.BackColor)
                m = m.NextMatch
            End While
            ' For the listed words, the +2 paints only the "a" of "qua".
            If list_oi1.Contains(chaine) Then
                m = Regex.Match(chaine, "qua", RegexOptions.IgnoreCase)
                If m.Success Then
                    j = m.Index + 2
                    j += placeMots(i)
                    colorier(j, 1, phoneme.CouleurOI.BackColor)
                End If
            End If
            ' cas du mot Ouïstiti
            If list_oi2.Contains(chaine) Then
                ' The whole "oua" is painted, three letters.
                m = Regex.Match(chaine, "oua", RegexOptions.IgnoreCase)
                If m.Success Then
                    j = m.Index
                    j += placeMots(i)
                    colorier(j, 3, phoneme.CouleurOI.BackColor)
                End If
            End If
            'cas du mot oesophage
            If list_oi3.Contains(chaine) Then 'oesophage, Oethtzi, Oedipe, Oeil, Oesophagien
                m = Regex.Match(chaine, "oe|oê", RegexOptions.IgnoreCase)
                If m.Success Then
                    j = m.Index
                    j += placeMots(i)
                    colorier(j, 2, phoneme.CouleurOI.BackColor)
                End If
            End If
            If list_oi4.Contains(chaine) Then  ' Cas du Gouêt
                m = Regex.Match(chaine, "oue", RegexOptions.IgnoreCase)
                If m.Success Then
                    j = m.Index
                    j += placeMots(i)
                    colorier(j, 3, phoneme.CouleurOI.BackColor)
                End If
            End If
            ' Only the first letter of the word is painted, whatever it is.
            If list_oi5.Contains(chaine) Then  ' Cas du mot Oyez.
                j = 0
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurOI.BackColor)
            End If
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    Sub traitementO()
        Dim chaine, aphone, chch, chch2, chch3 As String
        Dim i As Integer
        Dim j As Long
        chch = "[oô][^ouûienmy]"
        chch2 = "au"
        chch3 = "[^fao]um\b"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            ' A word containing "clown" jumps to suivant at the end of the For body, so this
            ' routine colours none of it.
            m2 = Regex.Match(chaine, "clown", RegexOptions.IgnoreCase)
            If m2.Success Then GoTo suivant
            ' A word-initial o/ô is coloured only when the word does not start with "oe".
            m2 = Regex.Match(chaine, "\boe", RegexOptions.IgnoreCase)
            If Not m2.Success Then
                m = Regex.Match(chaine, "\b[oô][^ouûienmy]", RegexOptions.IgnoreCase)
                If m.Success Then
                    j = m.Index
                    j += placeMots(i)
                    colorier(j, 1, phoneme.CouleurO.BackColor)
                End If
            End If
            m = Regex.Match(chaine, chch, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurO.BackColor)
                m = m.NextMatch
            End While
            'Cas des oo
            m = Regex.Match(chaine, "oo", RegexOptions.IgnoreCase)
            While m.Success
                m2 = Regex.Match(chaine, "football", RegexOptions.IgnoreCase)
                If m2.Success Then
                    ' In "football" the first "oo" is at 1, so 1 + 4 = 5 paints the "a".
                    j = m.Index + 4
                    j += placeMots(i)
                    colorier(j, 1, phoneme.CouleurO.BackColor)
                Else
                    ' The exact word "foot" gets no "oo" colouring; GoTo suivant2 moves on to the
                    ' next match.
                    If chaine = "foot" Then GoTo suivant2

                    j = m.Index
                    j += placeMots(i)
                    colorier(j, 2, phoneme.CouleurO.BackColor)
                End If
suivant2:
                m = m.NextMatch
            End While
            ' An o/ô before m or n is coloured only when the letter after the nasal (Mid at
            ' 1-based index+3) is a vowel, "m" or "n". Example: "bonne" has "on" at 1, the next
            ' letter is "n", so the "o" at 1 is painted.
            m = Regex.Match(chaine, "[oô][mn]", RegexOptions.IgnoreCase)
            While m.Success
                If m.Index + 2 <= chaine.Length Then
                    aphone = Mid(chaine, m.Index + 3, 1)
                    If liste_voyelles.Contains(aphone) Or aphone = "m" Or aphone = "n" Then
                        j = m.Index
                        j += placeMots(i)
                        colorier(j, 1, phoneme.CouleurO.BackColor)
                    End If
                End If
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, chch2, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                ' A preceding "e" widens the match to "eau". Example: "bateau" has "au" at 4;
                ' position 3 is "e", so j = 3 paints three letters.
                If j > 0 Then aphone = Mid(chaine, j, 1) Else aphone = ""
                If aphone = "e" Then
                    j = j - 1
                    j += placeMots(i)
                    colorier(j, 3, phoneme.CouleurO.BackColor)
                Else
                    j += placeMots(i)
                    colorier(j, 2, phoneme.CouleurO.BackColor)
                End If
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, chch3, RegexOptions.IgnoreCase)
            If m.Success Then
                ' Only the first match; the +1 skips the leading letter. Example: "album" matches
                ' "bum" at 2, so j = 3 paints the "u".
                j = m.Index + 1
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurO.BackColor)
            End If
            ' Paints a word-final o/ô, first match only.
            m = Regex.Match(chaine, "[oô]\b", RegexOptions.IgnoreCase)
            If m.Success Then
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurO.BackColor)
            End If
suivant:
        Next
        Editeur.RichTextBox1.Focus()
    End Sub
    Sub traitementA()
        Dim chaine, chch, chch2, chch3, chch4 As String
        Dim i As Integer
        Dim j As Long
        ' The second branch needs a following character, so a word-final "a" is left to chch2 at
        ' the end; "\b[aà]\b" covers the one-letter word.
        chch = "\b[aà]\b|a[^iîouynm]"
        chch2 = "[aà]\b"
        chch3 = "an[aeéêèiouyn]|am[aeéêèiouynm]|ân[aeéêèiouyn]|âm[aeéêèiouynm]"
        chch4 = "emment\b"
        For i = 0 To UBound(mots)
            chaine = mots(i)
            m = Regex.Match(chaine, chch, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, "â[^nm]", RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            ' Before a nasal followed by a vowel or a doubled nasal, only the "a" is painted, one
            ' letter.
            m = Regex.Match(chaine, chch3, RegexOptions.IgnoreCase)
            While m.Success
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            ' chch excludes a following "i", so "ail" is handled here. Words containing "aile" or
            ' "égaille" leave the loop with no "a" painted.
            m = Regex.Match(chaine, "ail", RegexOptions.IgnoreCase)
            While m.Success
                m2 = Regex.Match(chaine, "aile|égaille", RegexOptions.IgnoreCase)
                If m2.Success Then Exit While
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            'cas de "ao" sauf dans saoul, taon, faon, Laon et août
            m = Regex.Match(chaine, "ao", RegexOptions.IgnoreCase)
            While m.Success
                m2 = Regex.Match(chaine, "saoul|taon|faon|Laon", RegexOptions.IgnoreCase)
                If m2.Success Then Exit While
                ' Exact comparison, unlike the regex word checks above.
                If chaine = "août" Then Exit While
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            m = Regex.Match(chaine, chch4, RegexOptions.IgnoreCase)
            While m.Success
                ' Paints the "e" that starts "emment".
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
                m = m.NextMatch
            End While
            'cas particulier du mot femme
            m2 = Regex.Match(chaine, "femme", RegexOptions.IgnoreCase)
            If m2.Success = True Then
                ' The offsets in these special cases count from the start of the word, not from
                ' m2.Index: "femme" paints letter 1, "poêl"/"poël" and "moell" letter 2, "solenn"
                ' and "couenne" letter 3, each an "e", "ê" or "ë".
                j = 1 + placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
            m2 = Regex.Match(chaine, "poêl|poël", RegexOptions.IgnoreCase)
            If m2.Success = True Then
                j = 2 + placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
            m2 = Regex.Match(chaine, "moell", RegexOptions.IgnoreCase)
            If m2.Success = True Then
                j = 2 + placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
            m2 = Regex.Match(chaine, "solenn", RegexOptions.IgnoreCase)
            If m2.Success = True Then
                j = 3 + placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
            If chaine = "couenne" Then
                j = 3 + placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
            ' Only the first word-final a/à, which the earlier pattern cannot reach.
            m = Regex.Match(chaine, chch2, RegexOptions.IgnoreCase)
            If (m.Success) Then
                j = m.Index
                j += placeMots(i)
                colorier(j, 1, phoneme.CouleurA.BackColor)
            End If
        Next
    End Sub
End Module
