' A modal options dialog with OK and Cancel buttons, a button that picks the color for
' MuettesDefaut, and a set of checkboxes whose text turns red while checked. Picking a color
' writes it at once to the button, to the shared MuettesDefaut value and to Palette.Muette, so all
' three show the same color. The Load handler reads MuettesDefaut back into the button, so the
' dialog always opens with the current color. The checkbox handlers change only the text color;
' the Checked values stay on the controls for the code that showed the dialog to read.
Partial Public Class phoneme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting DialogResult to OK lets the caller of ShowDialog tell this exit apart from Cancel or
    ''' the window's close box.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel only reports the result. A color picked earlier in this session has already been
    ''' written to MuettesDefaut and Palette.Muette, so Cancel does not restore the old color.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CouleurMuette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CouleurMuette.Click
        ' Affiche la fenêtre de dialogue Couleur et donne la couleur sélectionnée au controle.
        Dim temp As New ColorDialog
        ' If the color picker is dismissed with anything other than OK, the button, MuettesDefaut
        ' and Palette.Muette all keep their previous color.
        If temp.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            CouleurMuette.BackColor = temp.Color
            ' The button's new BackColor is copied into MuettesDefaut, then MuettesDefaut into
            ' Palette.Muette, so the three stay equal.
            MuettesDefaut = CouleurMuette.BackColor
            Palette.Muette.BackColor = MuettesDefaut
        End If
    End Sub

    Private Sub phoneme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Because this runs on every load, the button shows a color set elsewhere or in an earlier
        ' session, not the color set in the designer.
        CouleurMuette.BackColor = MuettesDefaut
    End Sub

    Private Sub col_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles col.CheckedChanged
        ' Each checkbox handler below follows this pattern: checked gives red text, unchecked
        ' gives black. CheckedChanged also fires when Checked is set from code, so presetting a
        ' box updates its color too.
        If col.Checked = True Then col.ForeColor = Color.Red Else col.ForeColor = Color.Black
    End Sub
    Private Sub gras_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gras.CheckedChanged
        If gras.Checked = True Then gras.ForeColor = Color.Red Else gras.ForeColor = Color.Black
    End Sub


    Private Sub CheckBoxMuette_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMuette.CheckedChanged
        ' The highlight tracks only this box's own state; no handler reads or changes any other
        ' box.
        If CheckBoxMuette.Checked = True Then CheckBoxMuette.ForeColor = Color.Red Else CheckBoxMuette.ForeColor = Color.Black
    End Sub

    Private Sub CheckBoxA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxA.CheckedChanged
        If CheckBoxA.Checked = True Then CheckBoxA.ForeColor = Color.Red Else CheckBoxA.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxEu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEu.CheckedChanged
        If CheckBoxEu.Checked = True Then CheckBoxEu.ForeColor = Color.Red Else CheckBoxEu.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxEz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEz.CheckedChanged
        If CheckBoxEz.Checked = True Then CheckBoxEz.ForeColor = Color.Red Else CheckBoxEz.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxAi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAi.CheckedChanged
        If CheckBoxAi.Checked = True Then CheckBoxAi.ForeColor = Color.Red Else CheckBoxAi.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxO.CheckedChanged
        If CheckBoxO.Checked = True Then CheckBoxO.ForeColor = Color.Red Else CheckBoxO.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxI.CheckedChanged
        If CheckBoxI.Checked = True Then CheckBoxI.ForeColor = Color.Red Else CheckBoxI.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxOu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxOu.CheckedChanged
        If CheckBoxOu.Checked = True Then CheckBoxOu.ForeColor = Color.Red Else CheckBoxOu.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxU.CheckedChanged
        If CheckBoxU.Checked = True Then CheckBoxU.ForeColor = Color.Red Else CheckBoxU.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same red-or-black rule for this second group of boxes; only ForeColor is touched, never
    ''' Checked.
    ''' </summary>
    Private Sub CheckBoxB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxB.CheckedChanged
        If CheckBoxB.Checked = True Then CheckBoxB.ForeColor = Color.Red Else CheckBoxB.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxS.CheckedChanged
        If CheckBoxS.Checked = True Then CheckBoxS.ForeColor = Color.Red Else CheckBoxS.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxK.CheckedChanged
        If CheckBoxK.Checked = True Then CheckBoxK.ForeColor = Color.Red Else CheckBoxK.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxD.CheckedChanged
        If CheckBoxD.Checked = True Then CheckBoxD.ForeColor = Color.Red Else CheckBoxD.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxF.CheckedChanged
        If CheckBoxF.Checked = True Then CheckBoxF.ForeColor = Color.Red Else CheckBoxF.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxG.CheckedChanged
        If CheckBoxG.Checked = True Then CheckBoxG.ForeColor = Color.Red Else CheckBoxG.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxJ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxJ.CheckedChanged
        If CheckBoxJ.Checked = True Then CheckBoxJ.ForeColor = Color.Red Else CheckBoxJ.ForeColor = Color.Black
    End Sub
    Private Sub CheckBoxL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxL.CheckedChanged
        ' A box added to the form needs its own handler in this pattern; without one, its text
        ' keeps the designer color when it is checked.
        If CheckBoxL.Checked = True Then CheckBoxL.ForeColor = Color.Red Else CheckBoxL.ForeColor = Color.Black
    End Sub

End Class
