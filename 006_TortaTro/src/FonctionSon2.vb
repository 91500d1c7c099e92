' Colours two-letter consonant clusters (the r and l pairs) in the editor's RichTextBox, driven by
' the checkboxes on Phoneme2. preTraitement lower-cases the editor text, splits it into words in
' mots and records each word's start offset in placeMots. Each traitement routine then searches
' every word for its letter pair, turns the match into a position in the text and passes it to
' colorier. traitementPhonemes2 calls preTraitement first and then the checked routines in a fixed
' order, so the offsets always describe the current text. The match in m and the arrays mots and
' placeMots are shared module-level state between these calls.
Imports System.Text.RegularExpressions

Module FonctionSon2

    ''' <summary>
    ''' This is the lower-cased working copy of the editor text, and placeMots offsets count
    ''' positions in this string.
    ''' </summary>
    Dim texte As String
    Dim m, m2 As Match
    ''' <summary>
    ''' The two vowel lists are the same except that the second one has no "y".
    ''' </summary>
    Dim liste_voyelles = New List(Of String)(New String() {"a", "à", "â", "e", "é", "è", "ê", "ë", "i", "î", "ï", "o", "ô", "ö", "u", "ù", "û", "ü", "y"})
    Dim liste_voyelles2 = New List(Of String)(New String() {"a", "à", "â", "e", "é", "è", "ê", "ë", "i", "î", "ï", "o", "ô", "ö", "u", "ù", "û", "ü"})

    ''' <summary>
    ''' Must run before any traitement routine, because those routines read mots and placeMots as
    ''' this method leaves them.
    ''' </summary>
    Private Sub preTraitement()
        Dim separateurs() As String = {" ", ".", "?", ",", ":", "!", "-", "'", "’"}
        texte = Editeur.RichTextBox1.Text
        texte = texte.ToLower
        texte = texte.Replace(Chr(13), "")
        ' Each line feed becomes a comma, one character for one, so line breaks split words and
        ' the offsets after them do not shift.
        texte = texte.Replace(Chr(10), ",")

        ' RemoveEmptyEntries stops runs of separators, such as ", " or "?!", from producing empty
        ' words.
        mots = texte.Split(separateurs, StringSplitOptions.RemoveEmptyEntries)
        ' placeMots gets one slot more than mots; only indexes 0 to UBound(mots) are filled below.
        ReDim placeMots(UBound(mots) + 1)
        Dim place = 0
        Dim indexMot, i As Int32
        For i = 0 To UBound(mots)
            ' Searching from the end of the previous word finds each repeated word at its own
            ' place. For example, in "la salle la" the words start at 0, 3 and 9. A search from 0
            ' would give the last "la" the offset 0.
            indexMot = texte.IndexOf(mots(i), place)
            If indexMot <> -1 Then
                placeMots(i) = indexMot
            End If
            place = indexMot + Len(mots(i))
        Next
    End Sub


    ''' <summary>
    ''' For each word, every non-overlapping "br" match is found. Its index inside the word plus the
    ''' word's start offset gives its position in the editor, and those 2 characters are coloured.
    ''' For example, "arbre" starting at offset 3 has its match at index 2, so colorier(5, 2,
    ''' CouleurBR) is called.
    ''' </summary>
    Public Sub traitementBR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "br", RegexOptions.IgnoreCase)
            While m.Success
                ' The sum is built as a Long and narrowed with CInt only when it is passed to
                ' colorier.
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurBR.BackColor)
                m = m.NextMatch()
            End While
        Next
        ' Focus goes back to the editor after all the colouring is done.
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' This routine and the other r-pair routines below repeat the traitementBR scan. Only the pair
    ''' searched for and the Phoneme2 colour box they read are different.
    ''' </summary>
    Public Sub traitementCR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "cr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurCR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementDR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "dr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurDR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementFR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "fr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurFR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementGR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "gr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurGR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementPR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "pr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurPR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementTR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "tr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurTR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementVR()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "vr", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurVR.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub


    ''' <summary>
    ''' The l-pair routines use the same scan as traitementBR, each with its own pair and its own
    ''' Phoneme2 colour box.
    ''' </summary>
    Public Sub traitementBL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "bl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurBL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementCL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "cl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurCL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementFL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "fl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurFL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementGL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "gl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurGL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    Public Sub traitementPL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "pl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurPL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' "tl" is found anywhere inside a word, in the same way as the other pairs, including across
    ''' syllable boundaries.
    ''' </summary>
    Public Sub traitementTL()
        For i As Integer = 0 To UBound(mots)
            Dim mot As String = mots(i)
            m = Regex.Match(mot, "tl", RegexOptions.IgnoreCase)
            While m.Success
                Dim pl = CLng(m.Index)
                pl = pl + placeMots(i)
                colorier(CInt(pl), 2, Phoneme2.CouleurTL.BackColor)
                m = m.NextMatch()
            End While
        Next
        Editeur.RichTextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Works like traitementPhonemes but reads the Phoneme2 checkboxes. Because the calls below are
    ''' unqualified, they go to this module's colorier, which takes its bold, underline and colour
    ''' settings from Phoneme2.
    ''' </summary>
    Public Sub traitementPhonemes2()
        ' SyllabeCF is set to 0 for the duration of the pass and restored at the end, just as in
        ' traitementPhonemes.
        Dim syllabeCachee = SyllabeCF
        SyllabeCF = 0
        preTraitement()
        If Phoneme2.CheckBoxBR.Checked = True Then
            traitementBR()
        End If
        If Phoneme2.CheckBoxCR.Checked = True Then
            traitementCR()
        End If
        If Phoneme2.CheckBoxDR.Checked = True Then
            traitementDR()
        End If
        If Phoneme2.CheckBoxFR.Checked = True Then
            traitementFR()
        End If
        If Phoneme2.CheckBoxGR.Checked = True Then
            traitementGR()
        End If
        If Phoneme2.CheckBoxPR.Checked = True Then
            traitementPR()
        End If
        If Phoneme2.CheckBoxTR.Checked = True Then
            traitementTR()
        End If
        If Phoneme2.CheckBoxVR.Checked = True Then
            traitementVR()
        End If
        If Phoneme2.CheckBoxBL.Checked = True Then
            traitementBL()
        End If
        If Phoneme2.CheckBoxCL.Checked = True Then
            traitementCL()
        End If
        If Phoneme2.CheckBoxFL.Checked = True Then
            traitementFL()
        End If
        If Phoneme2.CheckBoxGL.Checked = True Then
            traitementGL()
        End If
        If Phoneme2.CheckBoxPL.Checked = True Then
            traitementPL()
        End If
        If Phoneme2.CheckBoxTL.Checked = True Then
            traitementTL()
        End If
        If Phoneme2.CheckBoxMuette.Checked = True Then
            ' Silent letters take the colour chosen on Phoneme2, which it stores in MuettesDefaut.
            traitementMuette(MuettesDefaut)
        End If
        SyllabeCF = syllabeCachee
        ' When SyllabeCF was 1, the caret is returned to the end of the text, because the
        ' colouring calls left it inside the text.
        If SyllabeCF = 1 Then
            Editeur.RichTextBox1.SelectionStart = Editeur.RichTextBox1.Text.Length
            Editeur.RichTextBox1.SelectionLength = 0
        End If
    End Sub


    ''' <summary>
    ''' Selects the range and applies bold and/or underline according to Phoneme2's gras and
    ''' souligne boxes, and the colour only when Phoneme2.col is checked. Each new Font replaces the
    ''' style already on the range.
    ''' </summary>
    Public Sub colorier(debut As Integer, tailleson As Integer, couleur As Color)
        ' SuspendreEchoCar stays True for as long as the selection is being changed, and is set
        ' back to False before returning.
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            .SelectionStart = debut
            .SelectionLength = tailleson
            Dim police As Font = If(.SelectionFont, .Font)
            If Phoneme2.gras.Checked = True And Phoneme2.souligne.Checked = False Then .SelectionFont = New Font(police, FontStyle.Bold)
            If Phoneme2.souligne.Checked = True And Phoneme2.gras.Checked = False Then .SelectionFont = New Font(police, FontStyle.Underline)
            If Phoneme2.souligne.Checked = True And Phoneme2.gras.Checked = True Then .SelectionFont = New Font(police, FontStyle.Underline Or FontStyle.Bold)
            If Phoneme2.col.Checked = True Then .SelectionColor = couleur
            .SelectionLength = 0
        End With
        SuspendreEchoCar = False
    End Sub


    ''' <summary>
    ''' Applies the colour whatever Phoneme2's col box says, and leaves the font as it is.
    ''' </summary>
    Public Sub colorierMuette(debut As Integer, tailleson As Integer, couleur As Color)
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            .SelectionStart = debut
            .SelectionLength = tailleson
            .SelectionColor = couleur
            .SelectionLength = 0
        End With
        SuspendreEchoCar = False
    End Sub

End Module
