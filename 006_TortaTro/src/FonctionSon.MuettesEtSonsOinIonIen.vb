' Marks letters for a coloured phonetic display of a French sentence. traitementMuette finds
' silent letters, and traitementOin, traitementIon and traitementIen find the oin/ouin, ion and
' ien spellings. Each routine walks the shared mots array one word at a time and runs
' case-insensitive regular expressions on that word. It turns the in-word match index into a text
' position by adding placeMots for that word, then passes position, length and colour to
' colorierMuette, colorierMuetteG or colorier. mots and placeMots must be filled and aligned index
' for index before any of these routines runs.
Imports System.Text.RegularExpressions
Partial Module FonctionSon
    ''' <summary>
    ''' Traitement du son [ə] dans chaque mot de la phrase
    ''' </summary>
    ''' <param name="couleur"></param>
    ''' <remarks></remarks>
    Sub traitementMuette(couleur As Color)
        ' Rules are tried in order and the first GoTo suite ends the word, so an earlier rule wins
        ' over later ones. Each position passed on is the zero-based match index, plus the offset
        ' of the silent letter inside the match, plus placeMots(num_mot).
        For num_mot = 0 To UBound(mots)
            Dim mot As String = mots(num_mot) 'solution pour ne pas muéter 'je'
            ' Words in liste_outils get no silent-letter marks, but they still pass through suite,
            ' so the colour reset there still happens for them.
            If liste_outils.Contains(mot) Then GoTo suite
            ' Anywhere in the word, index+3 is the g of doigt, so this runs for doigt, doigts and
            ' doigté alike.
            m = Regex.Match(mot, "doigt", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim muette As Long = m.Index + 3
                muette += placeMots(num_mot)
                colorierMuette(muette, 1, couleur)
            End If
            ' Only a word-final doigt also gets its t marked (index+4), and the Else then skips
            ' every later rule. doigts does not match here because t and s are both word
            ' characters, so no \b falls between them and it goes on to the final-s rules.
            m = Regex.Match(mot, "doigt\b", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim muette As Long = m.Index + 4
                muette += placeMots(num_mot)
                colorierMuette(muette, 1, couleur)
            Else
                ' For vingt and compt, index+3 lands on the g and on the p. For example, compter
                ' gives index 0 and the p at 3.
                m = Regex.Match(mot, "vingt", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index + 3
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                End If
                m = Regex.Match(mot, "compt", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index + 3
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                End If
                ' The c of each cq is marked at the match start. For example, acquérir gives the c
                ' at 1.
                m = Regex.Match(mot, "cq", RegexOptions.IgnoreCase)
                Do While m.Success
                    Dim muette As Long = m.Index
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    m = m.NextMatch
                Loop
                ' index+1 is the e after a non-g letter followed by eoi. For example, asseoir
                ' matches 'seoi' at 2, so the e is at 3. The leading [^g] needs a letter before
                ' the e, so a word starting with eoi is not matched.
                m = Regex.Match(mot, "[^g]eoi", RegexOptions.IgnoreCase) 'google, je 'oi' et 'io' comme "peuvent"
                Do While m.Success
                    Dim muette As Long = m.Index + 1
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    m = m.NextMatch
                Loop
                ' For gu before e/i or ge before a/o/u, the two letters starting at the g go to
                ' colorierMuetteG with length 2. For example, guide gives 0.
                m = Regex.Match(mot, "gu[eéèêiî]|ge[aâàoôuùû]", RegexOptions.IgnoreCase) 'si e et 'g' pour les changer en 2 son muet
                Do While m.Success
                    Dim muette As Long = m.Index
                    muette += placeMots(num_mot)
                    colorierMuetteG(muette, 2, couleur)
                    m = m.NextMatch
                Loop
                ' index+1 is the u of cueil/cuyl. For example, cueillir gives the u at 1.
                m = Regex.Match(mot, "cue[iy]l", RegexOptions.IgnoreCase) 'Règle anglaise sur le u muet pour ne pas le confondre avec cueille et accueil
                Do While m.Success
                    Dim muette As Long = m.Index + 1
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    m = m.NextMatch
                Loop
                ' An h after any letter but c, p or s is marked at index+1, so ch, ph and sh keep
                ' their h. A word-initial h has no letter before it and is left to the next test.
                m = Regex.Match(mot, "[^cps]h", RegexOptions.IgnoreCase) 'la ou les lettres précédentes sont muettes
                Do While m.Success
                    Dim muette As Long = m.Index + 1
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    m = m.NextMatch
                Loop
                ' Within a single word \bh can only match at position 0, so only the first match
                ' is used. For example, homme gives the h at 0.
                m = Regex.Match(mot, "\bh", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                End If
                ' The u of every qu is marked. For example, quelque gives u at 1 and at 5.
                m = Regex.Match(mot, "qu", RegexOptions.IgnoreCase)
                Do While m.Success
                    Dim muette As Long = m.Index + 1
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    m = m.NextMatch
                Loop
                ' For a final tient or vient, index+4 is the final t (devient: match at 2, t at
                ' 6). The word then stops, so the ent rule below does not also claim it.
                m = Regex.Match(mot, "tient\b|vient\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index + 4
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                    GoTo suite
                End If
                ' index+3 with length 2 marks the nt of a final quent while the e stays unmarked.
                ' For example, fréquent matches at 3, so nt is at 6–7.
                m = Regex.Match(mot, "quent\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index + 3
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 2, couleur)
                    GoTo suite
                End If
                ' A final ent is settled by the lists and by the letter before ent. A word of
                ' three letters or fewer that is not in liste_ent runs none of these branches, so
                ' the later rules still apply to it.
                m = Regex.Match(mot, "ent\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    ' Listed words get only their t marked (index+2).
                    If liste_ent.Contains(mot) Then
                        Dim muette As Long = m.Index + 2
                        muette += placeMots(num_mot)
                        colorierMuette(muette, 1, couleur)
                        GoTo suite
                    End If
                    If mot.Length > 3 Then
                        ' Mid is 1-based, so position Length-3 is the letter just before ent. For
                        ' example, aiment (6 letters) gives Mid(…,3,1) = m.
                        Dim lettre As String = Mid(mot, mot.Length - 3, 1)
                        If lettre = "m" Then
                            ' Replaces the final nt with r and looks the result up in liste_mer,
                            ' e.g. aiment → aime → aimer. If it is absent only the t is marked; if
                            ' it is present nt is marked (index+1, length 2).
                            Dim str As String = Left(mot, mot.Length - 2)
                            str &= "r"
                            If Not liste_mer.Contains(str) Then
                                Dim muette As Long = m.Index + 2
                                muette += placeMots(num_mot)
                                colorierMuette(muette, 1, couleur)
                            Else
                                Dim muette As Long = m.Index + 1
                                muette += placeMots(num_mot)
                                colorierMuette(muette, 2, couleur)
                            End If
                            GoTo suite
                        Else
                            ' This is the same letter as above. After a letter in liste_voyelles2
                            ' all three letters of ent are marked; otherwise only nt is marked.
                            lettre = Mid(mot, mot.Length - 3, 1)
                            If liste_voyelles2.Contains(lettre) Then
                                Dim muette As Long = m.Index
                                muette += placeMots(num_mot)
                                colorierMuette(muette, 3, couleur)
                            Else
                                Dim muette As Long = m.Index + 1
                                muette += placeMots(num_mot)
                                colorierMuette(muette, 2, couleur)
                            End If
                            GoTo suite
                        End If
                    End If
                End If
                ' Whole words such as le, je, ne or une keep their e and end processing here.
                m = Regex.Match(mot, "\b[lmtscdjn]e\b|\bune\b", RegexOptions.IgnoreCase)
                If m.Success Then GoTo suite
                m = Regex.Match(mot, "que\b|gue\b", RegexOptions.IgnoreCase)
                If m.Success Then GoTo suite '"que"? et "gue"? ne sont pas muettes
                ' A final e after a vowel is marked at index+1. For example, amie matches 'ie' at
                ' 2, so the e is at 3. A final e after a consonant goes to the Else and is not
                ' marked there.
                m = Regex.Match(mot, "[aâéèêiîïoôuùû]e\b", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim muette As Long = m.Index + 1
                    muette += placeMots(num_mot)
                    colorierMuette(muette, 1, couleur)
                Else '(simple)
                    ' From here on the word does not end in vowel+e. Exception words in
                    ' liste_Sfinal get nothing.
                    If liste_Sfinal.Contains(mot) Then GoTo suite
                    If mot = "nerfs" Or mot = "clefs" Or mot = "cerfs" Then
                        ' The position comes from the word length, not from the match. For
                        ' example, clefs has length 5, so fs starts at 3.
                        Dim muette As Long = mot.Length - 2
                        muette += placeMots(num_mot)
                        colorierMuette(muette, 2, couleur)
                    Else
                        ' index+3 is the final s of ques/gues. For example, marques matches at 3,
                        ' so the s is at 6.
                        m = Regex.Match(mot, "ques\b|gues\b", RegexOptions.IgnoreCase) 'si e pour colorier le e du es muet sinon coloriage jaune
                        If m.Success Then
                            Dim muette As Long = m.Index + 3
                            muette += placeMots(num_mot)
                            colorierMuette(muette, 1, couleur)
                        Else
                            ' The words s and es, and words such as les, des, mes or ces, keep
                            ' their letters.
                            m = Regex.Match(mot, "\bs\b|\bes\b", RegexOptions.IgnoreCase)
                            If m.Success Then GoTo suite
                            m = Regex.Match(mot, "\b[dlmtsc]es\b", RegexOptions.IgnoreCase)
                            If m.Success Then GoTo suite '[dlmtsc]es?s? non muettes
                            ' For a final vowel+es, index+1 with length 2 marks es. For example,
                            ' amies matches at 2, so es is at 3–4.
                            m = Regex.Match(mot, "[aâéèêiîïoôuùû]es\b", RegexOptions.IgnoreCase)
                            If m.Success Then
                                Dim muette As Long = m.Index + 1
                                muette += placeMots(num_mot)
                                colorierMuette(muette, 2, couleur)
                            Else
                                ' For a final ps, ds or bs, both letters from the match start are
                                ' marked. For example, temps matches at 3 and marks ps.
                                m = Regex.Match(mot, "ps\b|ds\b|bs\b", RegexOptions.IgnoreCase) 'p,d et b final muets selon les cas
                                If m.Success Then
                                    Dim muette As Long = m.Index
                                    muette += placeMots(num_mot)
                                    colorierMuette(muette, 2, couleur)
                                    'Dans les autres cas
                                Else
                                    ' Mid(mot,1,Length-1) drops the final s. If that form is in
                                    ' liste_Gfinal only the s is marked; otherwise gs is marked
                                    ' (longs is checked as long).
                                    m = Regex.Match(mot, "gs\b", RegexOptions.IgnoreCase)
                                    If m.Success Then
                                        Dim str As String = Mid(mot, 1, mot.Length - 1)
                                        If liste_Gfinal.Contains(str) Then
                                            Dim muette As Long = m.Index + 1
                                            muette += placeMots(num_mot)
                                            colorierMuette(muette, 1, couleur)
                                        Else
                                            Dim muette As Long = m.Index
                                            muette += placeMots(num_mot)
                                            colorierMuette(muette, 2, couleur)
                                        End If
                                        'si mot fini par ts tester à la fin sinon laisser comme ci-dessous)
                                    Else
                                        ' Here [^e] takes one letter, so the t is index+1 and the
                                        ' s is index+2 (chats: t at 3, s at 4). The word minus its
                                        ' s is checked in liste_Tfinal to choose s alone or ts.
                                        ' Words ending in ets fall through to the plain final-s
                                        ' rule.
                                        m = Regex.Match(mot, "[^e]ts\b", RegexOptions.IgnoreCase)
                                        If m.Success Then
                                            Dim str As String = Mid(mot, 1, mot.Length - 1)
                                            If liste_Tfinal.Contains(str) Then
                                                Dim muette As Long = m.Index + 2
                                                muette += placeMots(num_mot)
                                                colorierMuette(muette, 1, couleur)
                                            Else
                                                Dim muette As Long = m.Index + 1
                                                muette += placeMots(num_mot)
                                                colorierMuette(muette, 2, couleur)
                                            End If
                                        Else
                                            ' Any other final s is marked on its own.
                                            m = Regex.Match(mot, "s\b", RegexOptions.IgnoreCase)
                                            If m.Success Then
                                                If mot = "tous" Then 'raison du tous en tête de liste
                                                    ' The s of tous is marked only when a next word
                                                    ' exists and is in list_tous. The >= test keeps the
                                                    ' lookup from reading past the last word.
                                                    If num_mot >= UBound(mots) OrElse Not list_tous.Contains(mots(num_mot + 1)) Then GoTo suite
                                                End If
                                                Dim muette As Long = m.Index
                                                muette += placeMots(num_mot)
                                                colorierMuette(muette, 1, couleur)
                                            Else
                                                ' From here on the word has no final s. The
                                                ' single-letter words t and b are left alone.
                                                m = Regex.Match(mot, "\bt\b|\bb\b", RegexOptions.IgnoreCase)
                                                If m.Success Then GoTo suite
                                                ' For a final ct or pt the index is the c or p. sept
                                                ' and words in liste_ECTfinal get that one letter
                                                ' marked, instinct gets ct, and any other ct/pt word
                                                ' gets nothing.
                                                m = Regex.Match(mot, "[cp]t\b", RegexOptions.IgnoreCase)
                                                If m.Success Then
                                                    Dim muette As Long = m.Index
                                                    muette += placeMots(num_mot)
                                                    If (mot = "sept" Or liste_ECTfinal.Contains(mot)) Then colorierMuette(muette, 1, couleur)
                                                    If mot = "instinct" Then colorierMuette(muette, 2, couleur)
                                                Else
                                                    ' A final t after a letter other than e or g is
                                                    ' marked unless the word is in liste_Tfinal. Listed
                                                    ' words, and words ending in et or gt, go on to the
                                                    ' checks below.
                                                    m = Regex.Match(mot, "[^eg]t\b", RegexOptions.IgnoreCase)
                                                    If m.Success Then
                                                        If Not liste_Tfinal.Contains(mot) Then
                                                            Dim muette As Long = m.Index + 1
                                                            muette += placeMots(num_mot)
                                                            colorierMuette(muette, 1, couleur)
                                                            GoTo suite
                                                        End If
                                                    End If
                                                    ' Single-letter words d and c stop here.
                                                    m = Regex.Match(mot, "\bd\b|\bc\b", RegexOptions.IgnoreCase)
                                                    If m.Success Then GoTo suite
                                                    ' A final b, d or p is marked, with aujourd
                                                    ' excluded. For example, plomb gives the b at 4.
                                                    m = Regex.Match(mot, "b\b|d\b|p\b", RegexOptions.IgnoreCase)
                                                    If m.Success Then
                                                        If mot = "aujourd" Then GoTo suite
                                                        Dim muette As Long = m.Index
                                                        muette += placeMots(num_mot)
                                                        colorierMuette(muette, 1, couleur)
                                                    Else
                                                        ' ing after any letter but o ends processing, so its
                                                        ' g stays. Otherwise a final g is marked unless the
                                                        ' word is in liste_Gfinal. For example, long gives
                                                        ' the g at 3.
                                                        m = Regex.Match(mot, "[^o]ing\b", RegexOptions.IgnoreCase)
                                                        If m.Success Then GoTo suite
                                                        m = Regex.Match(mot, "g\b", RegexOptions.IgnoreCase)
                                                        If m.Success Then
                                                            If liste_Gfinal.Contains(mot) Then GoTo suite
                                                            Dim muette As Long = m.Index
                                                            muette += placeMots(num_mot)
                                                            colorierMuette(muette, 1, couleur)
                                                        Else
                                                            ' Only words in list_c get their final c marked and
                                                            ' stop. Other words fall through to the l test.
                                                            m = Regex.Match(mot, "c\b", RegexOptions.IgnoreCase)
                                                            If m.Success Then
                                                                If list_c.Contains(mot) Then
                                                                    Dim muette As Long = m.Index
                                                                    muette += placeMots(num_mot)
                                                                    colorierMuette(muette, 1, couleur)
                                                                    GoTo suite
                                                                End If
                                                            End If
                                                            ' For words in list_il, the match index is the l
                                                            ' whichever alternative matched.
                                                            m = Regex.Match(mot, "l\b|ls\b", RegexOptions.IgnoreCase)
                                                            If m.Success Then
                                                                If list_il.Contains(mot) Then
                                                                    Dim muette As Long = m.Index
                                                                    muette += placeMots(num_mot)
                                                                    colorierMuette(muette, 1, couleur)
                                                                    GoTo suite
                                                                End If
                                                            End If
                                                            ' A final x is marked except in six and dix. Those
                                                            ' two go on to the f test, which cannot match them.
                                                            m = Regex.Match(mot, "x\b", RegexOptions.IgnoreCase)
                                                            If m.Success AndAlso (mot <> "six" And mot <> "dix") Then
                                                                Dim muette As Long = m.Index
                                                                muette += placeMots(num_mot)
                                                                colorierMuette(muette, 1, couleur) 'valeurs variables à partir de là
                                                            Else
                                                                m = Regex.Match(mot, "f\b", RegexOptions.IgnoreCase)
                                                                ' Only clef, nerf and cerf get their final f marked.
                                                                If m.Success AndAlso (mot = "clef" Or mot = "nerf" Or mot = "cerf") Then
                                                                    Dim muette As Long = m.Index
                                                                    muette += placeMots(num_mot)
                                                                    colorierMuette(muette, 1, couleur)
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
suite:
            ' When SyllabeCF is 1, the caret goes one character past the end of the word with an
            ' empty selection. Setting SelectionColor there makes black the colour for text
            ' inserted at that caret.
            If SyllabeCF = 1 Then
                With Editeur.RichTextBox1
                    .SelectionStart = placeMots(num_mot) + mot.Length + 1
                    .SelectionLength = 0
                    .SelectionColor = Color.Black
                End With
            End If
        Next num_mot
    End Sub
    ''' <summary>
    ''' Traitement du son [ɛ̃] O-I-N dans chaque mot de la phrase
    ''' </summary>
    ''' <remarks></remarks>
    Sub traitementOin()
        ' Every occurrence of each spelling is coloured: three letters for oin and four for ouin,
        ' using CouleurOIN's BackColor. ouin does not contain oin as a substring, so the two loops
        ' never mark the same letters.
        For num_mot = 0 To UBound(mots)
            Dim mot As String = mots(num_mot)
            m = Regex.Match(mot, "oin", RegexOptions.IgnoreCase)
            Do While m.Success
                Dim oin As Long = m.Index
                oin += placeMots(num_mot)
                colorier(oin, 3, My.Forms.phoneme.CouleurOIN.BackColor)
                m = m.NextMatch
            Loop
            m = Regex.Match(mot, "ouin", RegexOptions.IgnoreCase)
            Do While m.Success
                Dim oin As Long = m.Index
                oin += placeMots(num_mot)
                colorier(oin, 4, My.Forms.phoneme.CouleurOIN.BackColor)
                m = m.NextMatch
            Loop
        Next
    End Sub
    ''' <summary>
    ''' Traitement du son [ʒ̃] I-O-N dans chaque mot de la phrase
    ''' </summary>
    ''' <remarks></remarks>
    Sub traitementIon()
        For num_mot = 0 To UBound(mots)
            Dim mot As String = mots(num_mot)
            ' ion counts only at the end of the word or before a letter outside n, a, e, é, è, ê,
            ' i, o, u. For example, lions matches ion at 1, but lionne does not match. The first
            ' alternative also takes the next letter, yet only the three ion letters are coloured.
            m = Regex.Match(mot, "ion[^naeéèêiou]|ion\b", RegexOptions.IgnoreCase)
            Do While m.Success
                Dim ion As Long = m.Index
                ion += placeMots(num_mot)
                colorier(ion, 3, My.Forms.phoneme.CouleurION.BackColor)
                m = m.NextMatch
            Loop
        Next
    End Sub
    ''' <summary>
    ''' Traitement du son [j̃] I-E-N dans chaque mot de la phrase
    ''' </summary>
    ''' <remarks></remarks>
    Sub traitementIen()
        For num_mot = 0 To UBound(mots)
            Dim mot As String = mots(num_mot)
            ' ien, ïen or yen at the end of the word, with or without a final s, colours three
            ' letters from the match start. For example, chiens matches at 2, so ien is at 2–4.
            m = Regex.Match(mot, "ien\b|ïen\b|yen\b|iens\b|ïens\b|yens\b", RegexOptions.IgnoreCase)
            Do While m.Success
                Dim ien As Long = m.Index
                ien += placeMots(num_mot)
                colorier(ien, 3, My.Forms.phoneme.CouleurIEN.BackColor)
                m = m.NextMatch
            Loop
            ' Inside a word, bien followed by a letter other than n gets its ien coloured from
            ' index+1. For example, bientôt gives ien at 1–3. A word-final bien has no following
            ' letter and is covered by the first pattern.
            m = Regex.Match(mot, "bien[^n]", RegexOptions.IgnoreCase) 'car indien n'est pas une exception non plus
            Do While m.Success
                Dim ien As Long = m.Index + 1
                ien += placeMots(num_mot)
                colorier(ien, 3, My.Forms.phoneme.CouleurIEN.BackColor)
                m = m.NextMatch
            Loop
            ' ien before d is coloured from the match start. For example, viendra gives ien at
            ' 1–3.
            m = Regex.Match(mot, "iend", RegexOptions.IgnoreCase)
            Do While m.Success
                Dim ien As Long = m.Index
                ien += placeMots(num_mot)
                colorier(ien, 3, My.Forms.phoneme.CouleurIEN.BackColor)
                m = m.NextMatch
            Loop
        Next
    End Sub
End Module
