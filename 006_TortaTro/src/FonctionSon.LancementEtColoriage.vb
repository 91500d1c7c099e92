' Colours and styles phoneme spellings in the editor's RichTextBox, in the order set by the
' checkboxes on the phoneme form. traitementPhonemes saves SyllabeCF and sets it to 0, calls
' preTraitement to rebuild the word list, then runs each checked traitement routine, with silent
' letters last. The routines mark their matches through colorier, colorierMuette or
' colorierMuetteG. Each of these selects a range, formats it and then collapses the selection.
' Once the pass ends, SyllabeCF gets its saved value back.
Partial Module FonctionSon

    ''' <summary>
    ''' The traitement routines run in a fixed order, and each one overwrites the formatting of the
    ''' characters it selects, so where two checked sounds share letters, the one later in this list
    ''' wins. Silent letters come last, so their colour from CouleurMuette is applied over any
    ''' earlier colouring.
    ''' </summary>
    Public Sub traitementPhonemes()
        ' SyllabeCF is held at 0 for the whole pass and restored afterwards, so the routines below
        ' always see 0.
        Dim syllabeCachee = SyllabeCF
        SyllabeCF = 0
        preTraitement()
        If phoneme.CheckBoxAn.Checked = True Then
            traitementAn()
        End If
        If phoneme.CheckBoxOn.Checked = True Then
            traitementOn()
        End If
        If phoneme.CheckBoxIn.Checked = True Then
            traitementIn()
        End If
        If phoneme.CheckBoxUn.Checked = True Then
            traitementUn()
        End If
        If phoneme.CheckBoxOu.Checked = True Then
            traitementOu()
        End If
        If phoneme.CheckBoxOi.Checked = True Then
            traitementOi()
        End If
        If phoneme.CheckBoxO.Checked = True Then
            traitementO()
        End If
        If phoneme.CheckBoxA.Checked = True Then
            traitementA()
        End If
        If phoneme.CheckBoxI.Checked = True Then
            traitementI()
        End If
        If phoneme.CheckBoxU.Checked = True Then
            traitementU()
        End If
        If phoneme.CheckBoxEz.Checked = True Then
            traitementEz()
        End If
        If phoneme.CheckBoxAi.Checked = True Then
            traitementAi()
        End If
        If phoneme.CheckBoxEu.Checked = True Then
            traitementEu()
        End If
        If phoneme.CheckBoxIl.Checked = True Then
            traitementIl()
        End If
        If phoneme.CheckBoxOin.Checked = True Then
            traitementOin()
        End If
        If phoneme.CheckBoxIon.Checked = True Then
            traitementIon()
        End If
        If phoneme.CheckBoxIen.Checked = True Then
            traitementIen()
        End If
        If phoneme.CheckBoxB.Checked = True Then
            traitementB()
        End If
        If phoneme.CheckBoxD.Checked = True Then
            traitementD()
        End If
        If phoneme.CheckBoxCh.Checked = True Then
            traitementCh()
        End If
        If phoneme.CheckBoxK.Checked = True Then
            traitementK()
        End If
        If phoneme.CheckBoxS.Checked = True Then
            traitementS()
        End If
        If phoneme.CheckBoxF.Checked = True Then
            traitementF()
        End If
        If phoneme.CheckBoxG.Checked = True Then
            traitementG()
        End If
        If phoneme.CheckBoxJ.Checked = True Then
            traitementJ()
        End If
        If phoneme.CheckBoxL.Checked = True Then
            traitementL()
        End If
        If phoneme.CheckBoxGn.Checked = True Then
            traitementGN()
        End If
        If phoneme.CheckBoxP.Checked = True Then
            traitementP()
        End If
        If phoneme.CheckBoxR.Checked = True Then
            traitementR()
        End If
        If phoneme.CheckBoxM.Checked = True Then
            traitementM()
        End If
        If phoneme.CheckBoxN.Checked = True Then
            traitementN()
        End If
        If phoneme.CheckBoxT.Checked = True Then
            traitementT()
        End If
        If phoneme.CheckBoxV.Checked = True Then
            traitementV()
        End If
        If phoneme.CheckBoxZ.Checked = True Then
            traitementZ()
        End If
        If phoneme.CheckBoxIng.Checked = True Then
            traitementIng()
        End If
        If phoneme.CheckBoxMuette.Checked = True Then
            traitementMuette(phoneme.CouleurMuette.BackColor)
        End If
        SyllabeCF = syllabeCachee
        ' Every colouring call moves the selection, so when SyllabeCF was 1 the caret is put back
        ' at the end of the text with nothing selected.
        If SyllabeCF = 1 Then
            Editeur.RichTextBox1.SelectionStart = Editeur.RichTextBox1.Text.Length
            Editeur.RichTextBox1.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Formats the characters from debut to debut + tailleson - 1. Gras alone gives bold, souligne
    ''' alone gives underline, and both give bold plus underline. With neither checked, the font is
    ''' left unchanged. The colour is applied only when col is checked.
    ''' </summary>
    Public Sub colorier(debut As Integer, tailleson As Integer, couleur As Color)
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            .SelectionStart = debut
            .SelectionLength = tailleson
            ' SelectionFont is Nothing when the selection mixes fonts, so the control's own font
            ' is used as the base in that case.
            Dim police As Font = If(.SelectionFont, .Font)
            ' New Font(police, style) replaces the whole style rather than adding to it, so any
            ' other style already on these characters is lost. For example, a letter made bold by
            ' one call becomes underline-only if a later call has only souligne checked.
            If phoneme.gras.Checked = True And phoneme.souligne.Checked = False Then .SelectionFont = New Font(police, FontStyle.Bold)
            If phoneme.souligne.Checked = True And phoneme.gras.Checked = False Then .SelectionFont = New Font(police, FontStyle.Underline)
            If phoneme.souligne.Checked = True And phoneme.gras.Checked = True Then .SelectionFont = New Font(police, FontStyle.Underline Or FontStyle.Bold)
            If phoneme.col.Checked = True Then .SelectionColor = couleur
            ' Collapsing the selection leaves the caret at debut with nothing highlighted.
            .SelectionLength = 0
        End With
        SuspendreEchoCar = False
    End Sub

    ''' <summary>
    ''' Unlike colorier, this applies the colour whatever the col, gras and souligne boxes say, and
    ''' it leaves the font unchanged.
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

    ''' <summary>
    ''' Underlines the range and does not touch its colour. Any bold already on the range is
    ''' dropped, because the new font carries Underline only.
    ''' </summary>
    Public Sub colorierMuetteG(debut As Integer, tailleson As Integer, couleur As Color)
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            .SelectionStart = debut
            .SelectionLength = tailleson
            .SelectionFont = New Font(If(.SelectionFont, .Font), FontStyle.Underline)
            .SelectionLength = 0
        End With
        SuspendreEchoCar = False
    End Sub

End Module
