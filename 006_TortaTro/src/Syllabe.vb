' Colours French words in the editor's rich text box syllable by syllable. syllabiser works on the
' whole text and syllabeUnMot only on the last word; both fill texte, then preTraitementSyllabe
' splits it into words and records where each starts in the box. syllabiserTexte2 then cuts every
' word not in liste_outils into syllables with letter rules and passes each syllable's range to
' colorierSyl, alternating two colours. The flag SyllabeCF changes how offsets are computed and
' whether the typing colour is reset to black. mots, placeMots and currentPosition are shared
' module state, so preTraitementSyllabe must run before syllabiserTexte2.
Imports System.Text.RegularExpressions

Module Syllabe
    Dim consonnes() As Char = {"b", "c", "ç", "d", "f", "g", "h", "j", "k", "l", "m", "n", "p", "q", "r", "s", "t", "v", "w", "x", "z"}
    ''' <summary>
    ''' When two different letters of this set meet, the rules near suite1 usually start a new
    ''' syllable at the second one; voyelles2 letters are split from a following voyelles1 letter
    ''' unless q or g comes before them.
    ''' </summary>
    Dim voyelles1() As Char = {"a", "â", "à", "e", "é", "è", "ë", "ê", "o", "ô", "œ"}
    Dim voyelles2() As Char = {"i", "u", "ü", "î", "ï", "û", "y"}
    Dim voyellesI() As Char = {"i", "î", "ï", "y"}
    ''' <summary>
    ''' Full vowel set used for neighbour tests. It also holds "ä", which voyelles1 does not.
    ''' </summary>
    Dim voyelles() As Char = {"a", "â", "à", "ä", "é", "è", "ë", "ê", "o", "ô", "œ", "i", "u", "ü", "î", "û", "ï", "e", "y"}
    ''' <summary>
    ''' A syllable whose first character is in this set is left uncoloured, but its length still
    ''' moves the offset forward.
    ''' </summary>
    Dim delimiteurs2() As Char = {".", "?", ",", ":", "!", ";", "-", "«", "»"}
    ''' <summary>
    ''' Words found in this list, compared in lower case, are skipped and keep their colour.
    ''' </summary>
    Public liste_outils As List(Of String)
    Public mots() As String
    ''' <summary>
    ''' Editor offset of the first character of each mots entry, at the same index.
    ''' </summary>
    Public placeMots() As Integer
    Dim texte As String
    Dim m, m2 As Match
    Dim currentPosition As Integer
    ''' <summary>
    ''' Alternates between 0 and 1 and is never reset here, so the colour sequence carries on across
    ''' words and across calls.
    ''' </summary>
    Dim couleur As Integer

    ''' <summary>
    ''' Syllabifies only the last word of the box, going back from the end of the text to the
    ''' nearest delimiter.
    ''' </summary>
    Public Sub syllabeUnMot()
        Dim [char] As String
        Dim longueur As Long
        longueur = Editeur.RichTextBox1.Text.Length
        currentPosition = longueur
        ' Skips trailing spaces so that a word followed by a space is still found.
        While currentPosition > 0
            [char] = Editeur.RichTextBox1.Text.Chars(currentPosition - 1)
            If [char] = " " Then
                currentPosition = currentPosition - 1
            Else
                Exit While
            End If
        End While

        ' Stops just after the first delimiter met, or at 0. For "le chat  " (length 9) the spaces
        ' bring it to 7, then it walks back to 3, so texte becomes "chat  ".
        While currentPosition > 0
            [char] = Editeur.RichTextBox1.Text.Chars(currentPosition - 1)
            Select Case [char]
                Case ","
                    Exit While
                Case ";"
                    Exit While
                Case ":"
                    Exit While
                Case "?"
                    Exit While
                Case "."
                    Exit While
                Case "!"
                    Exit While
                Case " "
                    Exit While
                Case vbLf
                    Exit While
            End Select
            currentPosition = currentPosition - 1
        End While

        texte = Editeur.RichTextBox1.Text.Substring(currentPosition, longueur - currentPosition)
        preTraitementSyllabe()
        syllabiserTexte2()
    End Sub

    Public Sub syllabiser()
        ' Forces SyllabeCF to 0 for this run, so offsets are absolute and colorierSyl does not
        ' reset the colour to black after each syllable, then restores the caller's value.
        Dim tmp As Integer = SyllabeCF
        SyllabeCF = 0
        texte = Editeur.RichTextBox1.Text
        preTraitementSyllabe()
        syllabiserTexte2()
        SyllabeCF = tmp
        ' In single-word mode, the caret goes back to the end of the text after the full
        ' recolouring.
        If SyllabeCF = 1 Then
            Editeur.RichTextBox1.SelectionStart = Editeur.RichTextBox1.Text.Length
            Editeur.RichTextBox1.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Lowercases texte, turns line breaks and some characters into word breaks, splits texte into
    ''' mots and finds each word's editor offset in placeMots.
    ''' </summary>
    Public Sub preTraitementSyllabe()
        Dim delimiteurs() As String = {" ", ".", "?", ",", ":", "!", ";", "-", "«", "»"}
        Dim curPos As Integer
        Dim nPos As Integer
        texte = texte.ToLower()
        ' These replacements swap one character for another, so positions in texte still match the
        ' editor's. Two codes become commas, which breaks words there, and one becomes an
        ' apostrophe, which stays inside a word because it is not a delimiter.
        texte = texte.Replace(Chr(133), ",")
        texte = texte.Replace(Chr(160), ",")
        texte = texte.Replace(Chr(146), "'")
        ' Line feeds become commas, so a word never runs across lines.
        texte = texte.Replace(vbCr, "").Replace(vbLf, ",")
        ' RemoveEmptyEntries stops runs of delimiters, such as ", ", from giving empty words, so
        ' every word has at least one character.
        mots = texte.Split(delimiteurs, StringSplitOptions.RemoveEmptyEntries)
        If SyllabeCF = 1 Then
            ' In single-word mode texte starts at currentPosition, found by syllabeUnMot, so each
            ' offset found in texte is shifted by it.
            ReDim placeMots(mots.Length)
            placeMots(0) = currentPosition
            curPos = 0
            For i = 0 To UBound(mots)
                ' Searching from the end of the previous match maps repeated words to their later
                ' copies. In "chat a", "a" is found at 5, not inside "chat" at 2.
                nPos = texte.IndexOf(mots(i), curPos)
                If nPos <> -1 Then
                    placeMots(i) = currentPosition + nPos
                End If
                curPos = nPos + Len(mots(i))
            Next
        Else
            ReDim placeMots(mots.Length)
            curPos = 0
            For i = 0 To UBound(mots)
                nPos = texte.IndexOf(mots(i), curPos)
                If nPos <> -1 Then
                    placeMots(i) = nPos
                End If
                curPos = nPos + Len(mots(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each word, moves ap along the letters and decides through etat where to cut. It then
    ''' joins the syllables with "/", splits them again and colours each one at placeMots(imot) plus
    ''' the lengths of the syllables before it. Muted letters are handled once, after all words.
    ''' </summary>
    Public Sub syllabiserTexte2()
        Dim couleurA As System.Drawing.Color = Syllabe1Defaut
        Dim couleurB As System.Drawing.Color = Syllabe2Defaut
        Dim etat As Integer = 0
        Dim i, ap, chuteP, nbSyl As Integer
        Dim tailleSyl, limite As Integer
        Dim tabSyl(), mot As String
        Dim listeSyl As New List(Of String)
        Dim result As String
        For imot = 0 To UBound(mots)
            mot = mots(imot)
            If liste_outils.Contains(mot.ToLower()) Then
                Continue For
            End If
            result = ""
            listeSyl.Clear()
            ' ap starts at 1 because every rule reads mot.Chars(ap - 1). chuteP marks where the
            ' pending syllable starts. A one-letter word never enters the loop.
            ap = 1
            chuteP = 0
            limite = mot.Length() - 1
            While ap <= limite
                etat = 0
                '-----------DETERMINATION DE LA LIMITE---------------
                If consonnes.Contains(mot.Chars(ap)) Then
                    If ap < limite Then
                        If voyelles.Contains(mot.Chars(ap + 1)) Then
                            If voyelles.Contains(mot.Chars(ap - 1)) = False Then
                                GoTo syll
                            Else
                                etat = 1 : GoTo syll
                            End If
                        End If
                        ' A vowel followed by two consonants is cut between them by default (etat
                        ' 2). For "porte", at ap=2 "r" the result is "por", and "te" is added at
                        ' the end of the word.
                        If consonnes.Contains(mot.Chars(ap + 1)) And voyelles.Contains(mot.Chars(ap - 1)) Then
                            etat = 2
                            ' A doubled consonant outside m, r, t, l, s, n starts the next
                            ' syllable as a whole pair. "effet" gives "e/ffet".
                            If mot.Chars(ap) = mot.Chars(ap + 1) And mot.Chars(ap) <> "m" And mot.Chars(ap) <> "r" And mot.Chars(ap) <> "t" And mot.Chars(ap) <> "l" And mot.Chars(ap) <> "s" And mot.Chars(ap) <> "n" Then
                                etat = 1 : GoTo syll
                            End If
                            ' Doubled n or m is split between the two letters after a word-initial
                            ' "e", or after "'e" at ap=3, except in the listed forms of "ennemi".
                            ' In every other case the pair starts the next syllable.
                            If mot.Chars(ap) = mot.Chars(ap + 1) And (mot.Chars(ap) = "n" Or mot.Chars(ap) = "m") Then
                                If ap = 1 And mot.Chars(ap - 1) = "e" And mot <> "ennemie" And mot <> "ennemies" And mot <> "ennemi" And mot <> "ennemis" Then
                                    etat = 2 : GoTo syll
                                ElseIf ap = 3 Then
                                    If mot.Chars(ap - 1) = "e" And mot.Chars(ap - 2) = "'" Then
                                        etat = 2 : GoTo syll
                                    Else
                                        etat = 1 : GoTo syll
                                    End If
                                Else
                                    etat = 1 : GoTo syll
                                End If
                            End If
                            ' Doubled l after "e" stays together when an "e" follows. After "ai",
                            ' "ei" or "œi" it uses etat 5. For "paille", at ap=3 this gives "pa",
                            ' and "ille" is added at the end of the word.
                            If mot.Chars(ap) = mot.Chars(ap + 1) And mot.Chars(ap) = "l" Then
                                If mot.Chars(ap - 1) = "e" And ap <= (limite - 2) Then
                                    If mot.Chars(ap + 2) = "e" Then
                                        etat = 0 : GoTo syll
                                    Else
                                        etat = 1 : GoTo syll
                                    End If
                                ElseIf ap > 1 Then
                                    If consonnes.Contains(mot.Chars(ap - 2)) Then
                                        etat = 1 : GoTo syll
                                    ElseIf (mot.Chars(ap - 2) = "a" Or mot.Chars(ap - 2) = "e" Or mot.Chars(ap - 2) = "œ") And mot.Chars(ap - 1) = "i" Then
                                        etat = 5 : GoTo syll
                                    ElseIf ap > 2 AndAlso ((mot.Chars(ap - 1) = "i" Or mot.Chars(ap - 2) = "u") And (mot.Chars(ap - 3) = "q" Or mot.Chars(ap - 3) = "g")) Then
                                        etat = 1 : GoTo syll
                                    Else
                                        etat = 0 : GoTo syll
                                    End If
                                ElseIf mot.Chars(ap - 1) <> "e" Then
                                    etat = 1 : GoTo syll
                                End If
                            End If
                            If mot.Chars(ap) = mot.Chars(ap + 1) And (mot.Chars(ap) = "r" Or mot.Chars(ap) = "t" Or mot.Chars(ap) = "s") And mot.Chars(ap - 1) <> "e" Then
                                etat = 1 : GoTo syll
                            End If
                            ' Only checked at ap=2: "ress" always cuts before the pair, and "dess"
                            ' does so only in "dessus" and "dessous".
                            If ap = 2 Then
                                If (mot.Chars(ap) = mot.Chars(ap + 1) And mot.Chars(ap) = "s" And mot.Chars(ap - 1) = "e" And mot.Chars(ap - 2) = "r") Then
                                    etat = 1 : GoTo syll
                                End If
                                If (mot.Chars(ap) = mot.Chars(ap + 1) And mot.Chars(ap) = "s" And mot.Chars(ap - 1) = "e" And mot.Chars(ap - 2) = "d") And (mot = "dessus" Or mot = "dessous") Then
                                    etat = 1 : GoTo syll
                                End If
                            End If
                            ' Consonant + r or l clusters start the next syllable together. For
                            ' "table", at ap=2 "b" the result is "ta", "l" is then passed over
                            ' because a consonant comes before it, and "ble" is added at the end.
                            If mot.Chars(ap + 1) = "r" AndAlso (mot.Chars(ap) = "b" Or mot.Chars(ap) = "c" Or mot.Chars(ap) = "d" Or mot.Chars(ap) = "f" Or mot.Chars(ap) = "g" Or mot.Chars(ap) = "k" Or mot.Chars(ap) = "p" Or mot.Chars(ap) = "t" Or mot.Chars(ap) = "v") Then
                                etat = 1 : GoTo syll
                            End If
                            If mot.Chars(ap + 1) = "l" AndAlso (mot.Chars(ap) = "b" Or mot.Chars(ap) = "c" Or mot.Chars(ap) = "d" Or mot.Chars(ap) = "f" Or mot.Chars(ap) = "g" Or mot.Chars(ap) = "k" Or mot.Chars(ap) = "p" Or mot.Chars(ap) = "t" Or mot.Chars(ap) = "v") Then
                                etat = 1 : GoTo syll
                            End If
                            ' A consonant followed by "h", and the pair "gn", start the next
                            ' syllable together.
                            If (mot.Chars(ap + 1) = "h") Then
                                etat = 1 : GoTo syll
                            End If
                            If (mot.Chars(ap) = "g" And mot.Chars(ap + 1) = "n") Then
                                etat = 1 : GoTo syll
                            End If
                        End If

                        ' For three consonants where the third is not l, r or h, the cut comes
                        ' after the second (etat 4). "obstiné" gives "obs" at ap=1.
                        If ap + 2 < limite Then
                            If (mot.Chars(ap) = "n" And mot.Chars(ap + 1) = "s" And mot.Chars(ap + 2) = "l") Then
                                etat = 4 : GoTo syll
                            End If
                            If consonnes.Contains(mot.Chars(ap + 2)) And Not (mot.Chars(ap + 2) = "l") And Not (mot.Chars(ap + 2) = "r") And Not (mot.Chars(ap + 2) = "h") Then
                                etat = 4 : GoTo syll
                            End If
                        End If
                    End If
                ElseIf mot.Chars(ap) = "ï" Or mot.Chars(ap) = "ü" Or mot.Chars(ap) = "ë" Then
                    etat = 1
                Else
                    ' Two different voyelles1 letters in a row are cut before the second one. This
                    ' does not apply to "oe", to the words "eau" and "eaux", or when "g" is at
                    ' ap-2 with ap>2; in the first and last of these cases the later rules are
                    ' tried instead.
                    If voyelles1.Contains(mot.Chars(ap)) AndAlso voyelles1.Contains(mot.Chars(ap - 1)) Then
                        If mot.Chars(ap) = mot.Chars(ap - 1) Then
                            GoTo suite1
                        End If
                        If mot.Chars(ap) = "e" And mot.Chars(ap - 1) = "o" Then
                            GoTo suite1
                        End If
                        If mot = "eau" Or mot = "eaux" Then
                            GoTo syll
                        End If
                        If ap > 2 Then
                            If mot.Chars(ap - 2) = "g" Then
                                GoTo suite1
                            End If
                        End If
                        etat = 1 : GoTo syll
                    End If
suite1:
                    If ap > 1 Then
                        If voyelles1.Contains(mot.Chars(ap)) Then
                            If voyelles2.Contains(mot.Chars(ap - 1)) And mot.Chars(ap - 2) <> "q" And mot.Chars(ap - 2) <> "g" Then
                                etat = 1 : GoTo syll
                            End If
                        End If
                    End If
                    ' These rules need a next letter. "u" before most vowels, and "é" before any
                    ' vowel, end the syllable; "ui" and "yi" cut after the "u" or "y" through etat
                    ' 6; after "c", "ue" followed by "i" is not cut.
                    If ap + 1 <= limite Then
                        If mot.Chars(ap) = "y" And mot.Chars(ap + 1) = "i" Then
                            etat = 6 : GoTo syll
                        End If
                        If (mot.Chars(ap) = "u" And voyelles.Contains(mot.Chars(ap + 1)) And mot.Chars(ap + 1) <> "y" And mot.Chars(ap + 1) <> "i") And mot.Chars(ap - 1) <> "q" And mot.Chars(ap - 1) <> "g" And mot.Chars(ap - 1) <> "c" Then
                            etat = 2 : GoTo syll
                        End If
                        If (mot.Chars(ap) = "u" And mot.Chars(ap + 1) = "i") And mot.Chars(ap - 1) <> "q" And mot.Chars(ap - 1) <> "g" Then
                            etat = 6 : GoTo syll
                        End If
                        If (mot.Chars(ap) = "u" And voyelles.Contains(mot.Chars(ap + 1)) And mot.Chars(ap + 1) <> "e") And mot.Chars(ap - 1) = "c" Then
                            etat = 2 : GoTo syll
                        End If
                        If ap + 2 <= limite Then
                            If mot.Chars(ap) = "u" And mot.Chars(ap + 1) = "e" And mot.Chars(ap - 1) = "c" And mot.Chars(ap + 2) = "i" Then
                                etat = 0 : GoTo syll
                            End If
                            If mot.Chars(ap) = "u" And mot.Chars(ap + 1) = "e" And mot.Chars(ap - 1) = "c" And mot.Chars(ap + 2) <> "i" Then
                                etat = 2 : GoTo syll
                            End If
                        End If
                        If mot.Chars(ap) = "é" And voyelles.Contains(mot.Chars(ap + 1)) Then
                            etat = 2 : GoTo syll
                        End If
                    End If
                    ' Word-final "ier", "yer" and "uer" (except after q or g) are cut after the
                    ' first vowel. For "papier" this gives "pa/pi/er".
                    If ap + 2 <= limite Then
                        If (((mot.Chars(ap) = "i") Or (mot.Chars(ap) = "y")) And (mot.Chars(ap + 1) = "e") And (mot.Chars(ap + 2) = "r")) And ap = limite - 2 Then
                            etat = 2 : GoTo syll
                        End If
                        If (mot.Chars(ap) = "u") And (mot.Chars(ap + 1) = "e") And (mot.Chars(ap + 2) = "r") And ap = limite - 2 Then
                            If mot.Chars(ap - 1) <> "q" And mot.Chars(ap - 1) <> "g" Then
                                etat = 2 : GoTo syll
                            End If
                        End If
                        If mot.Chars(ap) = "e" And mot.Chars(ap + 1) = "u" And mot.Chars(ap + 2) = "r" Then
                            If ap > 1 Then
                                If (mot.Chars(ap - 1) = "u") And mot.Chars(ap - 2) <> "q" And mot.Chars(ap - 2) <> "g" Then
                                    etat = 1 : GoTo syll
                                End If
                            End If
                        End If
                        ' For eau, ieu, final ien, ion and oin, ap jumps ahead with etat 0. The
                        ' letter group stays in one syllable and its inner letters are never
                        ' checked. "ionn" is cut after the "i" instead.
                        If mot.Chars(ap) = "e" And mot.Chars(ap + 1) = "a" And mot.Chars(ap + 2) = "u" Then
                            ap = ap + 2 : GoTo syll
                        End If
                        If mot.Chars(ap) = "i" And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "u" Then
                            ap = ap + 2 : GoTo syll
                        End If
                        If mot.Chars(ap) = "i" And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "n" And ap = limite - 2 Then
                            ap = ap + 1 : GoTo syll
                        End If
                        If mot.Chars(ap) = "i" And mot.Chars(ap + 1) = "o" And mot.Chars(ap + 2) = "n" Then
                            If ap + 3 <= limite Then
                                If mot.Chars(ap + 3) = "n" Then
                                    etat = 2 : GoTo syll
                                Else
                                    ap = ap + 1 : GoTo syll
                                End If
                            Else
                                ap = ap + 1 : GoTo syll
                            End If
                        End If
                        If mot.Chars(ap) = "o" And mot.Chars(ap + 1) = "i" And mot.Chars(ap + 2) = "n" Then
                            ap = ap + 1 : GoTo syll
                        End If
                    End If
                    ' The same idea for i/y + "en": before "d", after "b", in a final "ens", or in
                    ' a final "ent" after "v", the "ie" or "ye" is passed over without a cut.
                    If ap + 3 <= limite Then
                        If voyellesI.Contains(mot.Chars(ap)) And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "n" And mot.Chars(ap + 3) = "d" Then
                            ap = ap + 1 : GoTo syll
                        End If
                        If voyellesI.Contains(mot.Chars(ap)) And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "n" And mot.Chars(ap - 1) = "b" Then
                            ap = ap + 1 : GoTo syll
                        End If
                        If voyellesI.Contains(mot.Chars(ap)) And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "n" And mot.Chars(ap + 3) = "s" And ap = limite - 3 Then
                            ap = ap + 1 : GoTo syll
                        End If
                        If voyellesI.Contains(mot.Chars(ap)) And mot.Chars(ap + 1) = "e" And mot.Chars(ap + 2) = "n" And mot.Chars(ap + 3) = "t" And mot.Chars(ap - 1) = "v" And ap = limite - 3 Then
                            ap = ap + 1 : GoTo syll
                        End If
                    End If
                    '----------FIN DETERMINATION DE LA LIMITE------------
                End If
syll:
                ' etat 0 gives no cut. etat 1 ends the syllable before ap, etat 2 ends it after ap
                ' and skips checking ap+1, etat 4 ends it after ap+1, etat 5 ends it before ap-1,
                ' and etat 6 ends it after ap but still checks ap+1 next.
                Select Case etat
                    Case 1
                        listeSyl.Add(mot.Substring(chuteP, ap - chuteP))
                        chuteP = ap
                    Case 2
                        ap = ap + 1
                        listeSyl.Add(mot.Substring(chuteP, ap - chuteP))
                        chuteP = ap
                    Case 3
                        listeSyl.Add(mot.Substring(chuteP, ap - chuteP))
                        chuteP = ap : ap = ap + 1
                    Case 4
                        ap = ap + 2
                        listeSyl.Add(mot.Substring(chuteP, ap - chuteP))
                        chuteP = ap
                    Case 5
                        listeSyl.Add(mot.Substring(chuteP, ap - 1 - chuteP))
                        chuteP = ap - 1
                    Case 6
                        listeSyl.Add(mot.Substring(chuteP, ap + 1 - chuteP))
                        chuteP = ap + 1
                End Select
                ' Always moves ap forward one place, on top of any jump made above, so the loop
                ' cannot stall.
                ap = ap + 1
            End While
            i = listeSyl.Count - 1
            ' A single final consonant left after the last cut joins the previous syllable rather
            ' than standing alone. Otherwise the rest from chuteP to the end becomes the last
            ' syllable.
            If chuteP = limite And i >= 0 And (consonnes.Contains(mot.Chars(limite))) Then
                listeSyl.Item(i) = listeSyl.Item(i) + mot.Chars(limite)
            Else
                listeSyl.Add(mot.Substring(chuteP, limite - chuteP + 1))
            End If
            result = listeSyl.Item(0)
            For ap = 1 To listeSyl.Count - 1
                result = result + "/" + listeSyl.Item(ap)
            Next
            nbSyl = 0
            ' Because a syllable never contains "/", this split gives back the same pieces as
            ' listeSyl.
            tabSyl = result.Split("/")
            For ap = 0 To UBound(tabSyl)
                tailleSyl = tabSyl(ap).Length
                ' Only the syllable's first character is tested against delimiteurs2.
                If Not delimiteurs2.Contains(CChar(tabSyl(ap))) Then
                    If couleur = 0 Then
                        ' nbSyl is the total length of the syllables already handled in this word,
                        ' so debut is the syllable's absolute offset in the editor.
                        colorierSyl(nbSyl + placeMots(imot), tailleSyl, couleurA)
                    Else
                        colorierSyl(nbSyl + placeMots(imot), tailleSyl, couleurB)
                    End If
                    couleur = couleur + 1
                    If couleur = 2 Then
                        couleur = 0
                    End If
                End If
                nbSyl = nbSyl + tailleSyl
            Next
        Next
        traitementMuette(MuettesDefaut)
    End Sub

    ''' <summary>
    ''' Colours one character range by selecting it. SuspendreEchoCar stays True during the
    ''' selection changes, so code that reads it can tell these changes apart from typing.
    ''' </summary>
    Public Sub colorierSyl(ByVal debut As Integer, ByVal taillesyl As Integer, ByVal couleur As System.Drawing.Color)
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
        .SelectionStart = debut
        .SelectionLength = taillesyl
        .SelectionColor = couleur
        ' Collapsing the selection leaves no text selected after the colour change.
        .SelectionLength = 0
        ' In single-word mode the caret is placed after the syllable and the insertion colour is
        ' set to black, so text typed next is not in the syllable's colour.
        If SyllabeCF = 1 Then
            .SelectionStart = (debut + taillesyl) : .SelectionColor = System.Drawing.Color.Black
        End If
        End With
        SuspendreEchoCar = False
    End Sub

End Module
