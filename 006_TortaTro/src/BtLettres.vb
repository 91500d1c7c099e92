''' <summary>
''' A modal options dialog where the user checks letters A to Z and LettreET, the voyelles and
''' Consonnes groups, and the gras, col and souligne options, and picks three colours with
''' ColorDialog. Each checkable control shows its state by its own text colour: red when checked,
''' black when not. Each colour choice is kept only as the BackColor of the button that opened the
''' dialog. BtnDeselectionner clears every check at once, and the CheckedChanged handlers then turn
''' the labels back to black. BtnRAZ does not touch the dialog's own state; it resets the text in
''' Editeur.RichTextBox1 to a plain default font in black.
''' </summary>
Public Class BtLettres

    ''' <summary>
    ''' Setting DialogResult before Close lets a caller using ShowDialog see OK and tell it apart
    ''' from Cancel or the window's close box.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gives the caller an explicit Cancel result; the checks and colours on the form are not
    ''' rolled back here.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does the same as CouleurLettres_Click_1 but has no Handles clause, so the Designer's click
    ''' wiring goes only to that handler.
    ''' </summary>
    Private Sub CouleurLettres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new ColorDialog is made on each click, so it opens with its default colour and not the
        ' one chosen last time.
        Dim cd As New ColorDialog
        ' If the user cancels, BackColor keeps its earlier value, so the last accepted colour
        ' stays in effect.
        If cd.ShowDialog() = DialogResult.OK Then
            CouleurLettres.BackColor = cd.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the vowel colour in the CouleurVoyelles button's BackColor, which also previews the
    ''' chosen colour on the button.
    ''' </summary>
    Private Sub CouleurVoyelles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CouleurVoyelles.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog() = DialogResult.OK Then
            CouleurVoyelles.BackColor = cd.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for consonants: the chosen colour is held only in CouleurConsonnes.BackColor.
    ''' </summary>
    Private Sub CouleurConsonnes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CouleurConsonnes.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog() = DialogResult.OK Then
            CouleurConsonnes.BackColor = cd.Color
        End If
    End Sub

    ''' <summary>
    ''' This is the handler wired to CouleurLettres clicks; the chosen colour is kept in the
    ''' button's BackColor.
    ''' </summary>
    Private Sub CouleurLettres_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CouleurLettres.Click
        Dim cd As New ColorDialog
        If cd.ShowDialog() = DialogResult.OK Then
            CouleurLettres.BackColor = cd.Color
        End If
    End Sub

    ''' <summary>
    ''' Undoes all formatting in the editor's text, whatever letters are checked in this dialog.
    ''' </summary>
    Private Sub BtnRAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRAZ.Click
        ' Works on the RichTextBox of the Editeur form, not on any control of this dialog.
        With Editeur.RichTextBox1
            ' The font and colour below apply only to the selection, so everything must be
            ' selected first or only the current selection would be reset.
            .SelectAll()
            ' FontStyle.Regular drops any bold or underline applied earlier; the face and size
            ' come from PoliceDefaut and TaillePDefaut, defined outside this class.
            .SelectionFont = New Drawing.Font(PoliceDefaut, TaillePDefaut, FontStyle.Regular)
            .SelectionColor = Color.Black
            ' After SelectAll the selection starts at 0, so a zero length leaves the caret at the
            ' start and no text highlighted.
            .SelectionLength = 0
            ' Forces the rich text box to repaint at once, so the reset shows while this dialog is
            ' still open.
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Setting Checked to False raises CheckedChanged only for controls that were checked, so those
    ''' handlers turn their text back to black. No colour needs resetting here.
    ''' </summary>
    Private Sub BtnDeselectionner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeselectionner.Click
        LettreA.Checked = False
        LettreB.Checked = False
        LettreC.Checked = False
        LettreD.Checked = False
        LettreE.Checked = False
        LettreF.Checked = False
        LettreG.Checked = False
        LettreH.Checked = False
        LettreI.Checked = False
        LettreJ.Checked = False
        LettreK.Checked = False
        LettreL.Checked = False
        LettreM.Checked = False
        LettreN.Checked = False
        LettreO.Checked = False
        LettreP.Checked = False
        LettreQ.Checked = False
        LettreR.Checked = False
        LettreS.Checked = False
        LettreT.Checked = False
        LettreU.Checked = False
        LettreV.Checked = False
        LettreW.Checked = False
        LettreX.Checked = False
        LettreY.Checked = False
        LettreZ.Checked = False
        LettreET.Checked = False
        voyelles.Checked = False
        Consonnes.Checked = False
        gras.Checked = False
        col.Checked = False
        souligne.Checked = False
    End Sub

    ''' <summary>
    ''' Every letter handler follows this pattern: the control's ForeColor mirrors Checked, red when
    ''' checked and black when not, so the user can see the selection at a glance.
    ''' </summary>
    Private Sub LettreA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreA.CheckedChanged
        ' The handler reads the control's current state instead of tracking a flag, so it stays
        ' correct whether the change came from a click or from BtnDeselectionner.
        If LettreA.Checked = True Then
            LettreA.ForeColor = Color.Red
        Else
            LettreA.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreB.CheckedChanged
        If LettreB.Checked = True Then
            LettreB.ForeColor = Color.Red
        Else
            LettreB.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreC.CheckedChanged
        If LettreC.Checked = True Then
            LettreC.ForeColor = Color.Red
        Else
            LettreC.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreD.CheckedChanged
        If LettreD.Checked = True Then
            LettreD.ForeColor = Color.Red
        Else
            LettreD.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Same red/black rule for LettreE; no handler here links the single letters to the voyelles or
    ''' Consonnes groups.
    ''' </summary>
    Private Sub LettreE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreE.CheckedChanged
        If LettreE.Checked = True Then
            LettreE.ForeColor = Color.Red
        Else
            LettreE.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreF.CheckedChanged
        If LettreF.Checked = True Then
            LettreF.ForeColor = Color.Red
        Else
            LettreF.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreG.CheckedChanged
        If LettreG.Checked = True Then
            LettreG.ForeColor = Color.Red
        Else
            LettreG.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreH.CheckedChanged
        If LettreH.Checked = True Then
            LettreH.ForeColor = Color.Red
        Else
            LettreH.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreI.CheckedChanged
        If LettreI.Checked = True Then
            LettreI.ForeColor = Color.Red
        Else
            LettreI.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreJ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreJ.CheckedChanged
        If LettreJ.Checked = True Then
            LettreJ.ForeColor = Color.Red
        Else
            LettreJ.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreK.CheckedChanged
        If LettreK.Checked = True Then
            LettreK.ForeColor = Color.Red
        Else
            LettreK.ForeColor = Color.Black
        End If
    End Sub


    ''' <summary>
    ''' LettreL follows the same rule; each handler touches only its own control.
    ''' </summary>
    Private Sub LettreL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreL.CheckedChanged
        If LettreL.Checked = True Then
            LettreL.ForeColor = Color.Red
        Else
            LettreL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreM.CheckedChanged
        If LettreM.Checked = True Then
            LettreM.ForeColor = Color.Red
        Else
            LettreM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreN.CheckedChanged
        If LettreN.Checked = True Then
            LettreN.ForeColor = Color.Red
        Else
            LettreN.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreO.CheckedChanged
        If LettreO.Checked = True Then
            LettreO.ForeColor = Color.Red
        Else
            LettreO.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreP.CheckedChanged
        If LettreP.Checked = True Then
            LettreP.ForeColor = Color.Red
        Else
            LettreP.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreQ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreQ.CheckedChanged
        If LettreQ.Checked = True Then
            LettreQ.ForeColor = Color.Red
        Else
            LettreQ.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreR.CheckedChanged
        If LettreR.Checked = True Then
            LettreR.ForeColor = Color.Red
        Else
            LettreR.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' LettreS: checking it turns it red; unchecking, by hand or by BtnDeselectionner, turns it
    ''' black.
    ''' </summary>
    Private Sub LettreS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreS.CheckedChanged
        If LettreS.Checked = True Then
            LettreS.ForeColor = Color.Red
        Else
            LettreS.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreT.CheckedChanged
        If LettreT.Checked = True Then
            LettreT.ForeColor = Color.Red
        Else
            LettreT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreU.CheckedChanged
        If LettreU.Checked = True Then
            LettreU.ForeColor = Color.Red
        Else
            LettreU.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreV.CheckedChanged
        If LettreV.Checked = True Then
            LettreV.ForeColor = Color.Red
        Else
            LettreV.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreW.CheckedChanged
        If LettreW.Checked = True Then
            LettreW.ForeColor = Color.Red
        Else
            LettreW.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreX.CheckedChanged
        If LettreX.Checked = True Then
            LettreX.ForeColor = Color.Red
        Else
            LettreX.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreY.CheckedChanged
        If LettreY.Checked = True Then
            LettreY.ForeColor = Color.Red
        Else
            LettreY.ForeColor = Color.Black
        End If
    End Sub

    Private Sub LettreZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreZ.CheckedChanged
        If LettreZ.Checked = True Then
            LettreZ.ForeColor = Color.Red
        Else
            LettreZ.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' LettreET is a separate choice beyond A to Z, with the same red/black feedback as the
    ''' letters.
    ''' </summary>
    Private Sub LettreET_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LettreET.CheckedChanged
        If LettreET.Checked = True Then
            LettreET.ForeColor = Color.Red
        Else
            LettreET.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The voyelles group choice uses the same red/black feedback; checking it does not check any
    ''' single letter control.
    ''' </summary>
    Private Sub voyelles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles voyelles.CheckedChanged
        If voyelles.Checked = True Then
            voyelles.ForeColor = Color.Red
        Else
            voyelles.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Consonnes works like voyelles. Both can be checked together, since no handler here unchecks
    ''' the other.
    ''' </summary>
    Private Sub Consonnes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Consonnes.CheckedChanged
        If Consonnes.Checked = True Then
            Consonnes.ForeColor = Color.Red
        Else
            Consonnes.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' col is one of the style options cleared by BtnDeselectionner; its label goes red while it is
    ''' checked.
    ''' </summary>
    Private Sub col_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles col.CheckedChanged
        If col.Checked = True Then
            col.ForeColor = Color.Red
        Else
            col.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' gras shows its checked state in red like the letters; nothing in this class applies bold to
    ''' the editor.
    ''' </summary>
    Private Sub gras_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gras.CheckedChanged
        If gras.Checked = True Then
            gras.ForeColor = Color.Red
        Else
            gras.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' souligne is the last style option and follows the same rule; unchecking it sets its text
    ''' back to black.
    ''' </summary>
    Private Sub souligne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles souligne.CheckedChanged
        If souligne.Checked = True Then
            souligne.ForeColor = Color.Red
        Else
            souligne.ForeColor = Color.Black
        End If
    End Sub
End Class
