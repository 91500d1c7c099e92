''' <summary>
''' A modal dialog for choosing per-group display options: each group has a checkbox and a colour
''' swatch button, plus bold (gras), colour (col) and underline (souligne) options. Checkboxes only
''' recolour their own caption, and most swatch buttons only keep the picked colour in their
''' BackColor; the CouleurMuette swatch also writes the shared MuettesDefaut value and
''' Palette.Muette, and the load handler reads that value back. Saving and loading colours or
''' selections are passed to the phoneme form. BtnRAZ reformats the whole Editeur text, and
''' OK/Cancel only set DialogResult and close.
''' </summary>
Public Class Phoneme2

    ''' <summary>
    ''' Setting DialogResult before Close lets the code that called ShowDialog tell OK apart from
    ''' Cancel; this dialog applies nothing itself, so the caller has to read the controls.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        ' Cancel reverts nothing: colours already put on the swatches stay, and a colour picked
        ' with CouleurMuette has already been written to MuettesDefaut and Palette.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unlike the other swatch handlers, this one publishes the choice at once: the swatch, the
    ''' shared MuettesDefaut value and the Muette button on Palette all get the same colour.
    ''' </summary>
    Private Sub CouleurMuette_Click(sender As Object, e As EventArgs) Handles CouleurMuette.Click
        Dim couleurUtilisateur As New ColorDialog
        ' A fresh ColorDialog is created on each click, so it does not open on the swatch's
        ' current colour; cancelling the picker returns before anything is changed.
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurMuette.BackColor = couleurUtilisateur.Color
        ' Storing the colour in MuettesDefaut is what lets phoneme2_Load show it again the next
        ' time the dialog opens.
        MuettesDefaut = CouleurMuette.BackColor
        Palette.Muette.BackColor = MuettesDefaut
    End Sub

    ''' <summary>
    ''' Only the CouleurMuette swatch is set from shared state on load; the other swatches are not
    ''' set here.
    ''' </summary>
    Private Sub phoneme2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CouleurMuette.BackColor = MuettesDefaut
    End Sub

    ''' <summary>
    ''' Each checkbox handler follows this pattern: red caption while checked, black when cleared,
    ''' so ticked options stand out. It is purely visual. Because CheckedChanged also fires when
    ''' code changes Checked, BtnDeselectionner turns the captions back to black.
    ''' </summary>
    Private Sub col_CheckedChanged(sender As Object, e As EventArgs) Handles col.CheckedChanged
        If col.Checked = True Then
            col.ForeColor = Color.Red
        Else
            col.ForeColor = Color.Black
        End If
    End Sub

    Private Sub gras_CheckedChanged(sender As Object, e As EventArgs) Handles gras.CheckedChanged
        If gras.Checked = True Then
            gras.ForeColor = Color.Red
        Else
            gras.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Same red/black caption rule as above. This checkbox is separate from the CouleurMuette
    ''' swatch, and ticking it does not change MuettesDefaut.
    ''' </summary>
    Private Sub CheckBoxMuette_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMuette.CheckedChanged
        If CheckBoxMuette.Checked = True Then
            CheckBoxMuette.ForeColor = Color.Red
        Else
            CheckBoxMuette.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxBR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxBR.CheckedChanged
        If CheckBoxBR.Checked = True Then
            CheckBoxBR.ForeColor = Color.Red
        Else
            CheckBoxBR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxCR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCR.CheckedChanged
        If CheckBoxCR.Checked = True Then
            CheckBoxCR.ForeColor = Color.Red
        Else
            CheckBoxCR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxDR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDR.CheckedChanged
        If CheckBoxDR.Checked = True Then
            CheckBoxDR.ForeColor = Color.Red
        Else
            CheckBoxDR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxFR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxFR.CheckedChanged
        If CheckBoxFR.Checked = True Then
            CheckBoxFR.ForeColor = Color.Red
        Else
            CheckBoxFR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxGR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGR.CheckedChanged
        If CheckBoxGR.Checked = True Then
            CheckBoxGR.ForeColor = Color.Red
        Else
            CheckBoxGR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxPR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPR.CheckedChanged
        If CheckBoxPR.Checked = True Then
            CheckBoxPR.ForeColor = Color.Red
        Else
            CheckBoxPR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxTR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTR.CheckedChanged
        If CheckBoxTR.Checked = True Then
            CheckBoxTR.ForeColor = Color.Red
        Else
            CheckBoxTR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxVR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVR.CheckedChanged
        If CheckBoxVR.Checked = True Then
            CheckBoxVR.ForeColor = Color.Red
        Else
            CheckBoxVR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxBL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxBL.CheckedChanged
        If CheckBoxBL.Checked = True Then
            CheckBoxBL.ForeColor = Color.Red
        Else
            CheckBoxBL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxCL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCL.CheckedChanged
        If CheckBoxCL.Checked = True Then
            CheckBoxCL.ForeColor = Color.Red
        Else
            CheckBoxCL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxFL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxFL.CheckedChanged
        If CheckBoxFL.Checked = True Then
            CheckBoxFL.ForeColor = Color.Red
        Else
            CheckBoxFL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxGL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGL.CheckedChanged
        If CheckBoxGL.Checked = True Then
            CheckBoxGL.ForeColor = Color.Red
        Else
            CheckBoxGL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxPL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPL.CheckedChanged
        If CheckBoxPL.Checked = True Then
            CheckBoxPL.ForeColor = Color.Red
        Else
            CheckBoxPL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxTL_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTL.CheckedChanged
        If CheckBoxTL.Checked = True Then
            CheckBoxTL.ForeColor = Color.Red
        Else
            CheckBoxTL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub souligne_CheckedChanged(sender As Object, e As EventArgs) Handles souligne.CheckedChanged
        If souligne.Checked = True Then
            souligne.ForeColor = Color.Red
        Else
            souligne.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Clears every option checkbox, including gras, col and souligne. Each assignment that
    ''' actually changes a value raises CheckedChanged, which resets the caption to black; boxes
    ''' already clear raise nothing. Swatch colours are left as they are.
    ''' </summary>
    Private Sub BtnDeselectionner_Click(sender As Object, e As EventArgs) Handles BtnDeselectionner.Click
        CheckBoxBL.Checked = False
        CheckBoxBR.Checked = False
        CheckBoxCL.Checked = False
        CheckBoxCR.Checked = False
        CheckBoxDR.Checked = False
        CheckBoxFL.Checked = False
        CheckBoxFR.Checked = False
        CheckBoxGL.Checked = False
        CheckBoxGR.Checked = False
        CheckBoxMuette.Checked = False
        CheckBoxPL.Checked = False
        CheckBoxPR.Checked = False
        CheckBoxTL.Checked = False
        CheckBoxTR.Checked = False
        CheckBoxVR.Checked = False
        gras.Checked = False
        col.Checked = False
        souligne.Checked = False
        CheckBoxMuette.Checked = False
    End Sub

    ''' <summary>
    ''' The colour-saving logic lives in the phoneme form; this button only forwards the request
    ''' with an empty string argument.
    ''' </summary>
    Private Sub EnregistrerConfig_Click(sender As Object, e As EventArgs) Handles EnregistrerConfig.Click
        phoneme.enregistrerCouleur("")
    End Sub

    ''' <summary>
    ''' Loading colours is likewise handled in the phoneme form; this dialog does no loading itself.
    ''' </summary>
    Private Sub ChargerCouleur_Click(sender As Object, e As EventArgs) Handles ChargerCouleur.Click
        phoneme.afficherCouleur("")
    End Sub

    ''' <summary>
    ''' This handler and the swatch handlers below all keep the chosen colour only in the button's
    ''' BackColor, and no shared variable is updated, unlike CouleurMuette. Cancelling the picker
    ''' leaves the previous colour.
    ''' </summary>
    Private Sub CouleurBR_Click(sender As Object, e As EventArgs) Handles CouleurBR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurBR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurCR_Click(sender As Object, e As EventArgs) Handles CouleurCR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurCR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurDR_Click(sender As Object, e As EventArgs) Handles CouleurDR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurDR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurFR_Click(sender As Object, e As EventArgs) Handles CouleurFR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurFR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurGR_Click(sender As Object, e As EventArgs) Handles CouleurGR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurGR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurPR_Click(sender As Object, e As EventArgs) Handles CouleurPR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurPR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurTR_Click(sender As Object, e As EventArgs) Handles CouleurTR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurTR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurVR_Click(sender As Object, e As EventArgs) Handles CouleurVR.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurVR.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurBL_Click(sender As Object, e As EventArgs) Handles CouleurBL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurBL.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurCL_Click(sender As Object, e As EventArgs) Handles CouleurCL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurCL.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurFL_Click(sender As Object, e As EventArgs) Handles CouleurFL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurFL.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurGL_Click(sender As Object, e As EventArgs) Handles CouleurGL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurGL.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurPL_Click(sender As Object, e As EventArgs) Handles CouleurPL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurPL.BackColor = couleurUtilisateur.Color
    End Sub

    Private Sub CouleurTL_Click(sender As Object, e As EventArgs) Handles CouleurTL.Click
        Dim couleurUtilisateur As New ColorDialog
        If couleurUtilisateur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurTL.BackColor = couleurUtilisateur.Color
    End Sub

    ''' <summary>
    ''' Resets the formatting of the whole Editeur.RichTextBox1 text, not just the current
    ''' selection.
    ''' </summary>
    Private Sub BtnRAZ_Click(sender As Object, e As EventArgs) Handles BtnRAZ.Click

        ' SuspendreEchoCar is raised before the bulk reformat and lowered after it, so any code
        ' that checks the flag sees it set only while the selection changes below are made.
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            ' SelectAll makes the next two assignments cover every character, so all bold,
            ' underline and colour runs are replaced by PoliceDefaut at TaillePDefaut, Regular
            ' style, in black.
            .SelectAll()
            .SelectionFont = New Font(PoliceDefaut, TaillePDefaut,
                                 FontStyle.Regular)
            .SelectionColor = Color.Black
            ' SelectAll starts the selection at 0, so collapsing it to length 0 removes the
            ' highlight and leaves the caret at the start of the text.
            .SelectionLength = 0
            ' Refresh forces an immediate repaint so the reformatted text shows without waiting
            ' for the next paint cycle.
            .Refresh()
        End With
        SuspendreEchoCar = False
    End Sub

    ''' <summary>
    ''' Saving the current checkbox selection is handled in the phoneme form; this button only calls
    ''' it.
    ''' </summary>
    Private Sub EnregistrerSelection_Click(sender As Object, e As EventArgs) Handles EnregistrerSelection.Click
        phoneme.EnregisterSelectionSon()
    End Sub

    ''' <summary>
    ''' Loading a saved selection is also handled in the phoneme form; this button only calls it.
    ''' </summary>
    Private Sub ChargerSelection_Click(sender As Object, e As EventArgs) Handles ChargerSelection.Click
        phoneme.ChargerSelectionSon()
    End Sub
End Class
