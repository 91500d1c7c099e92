' Lets the user mark phoneme check boxes, pick a display color for each phoneme swatch, save or
' reload the whole palette, and reset the editor text to its default look. Each swatch's BackColor
' is the only place a chosen color is kept. The swatch click handlers write that color, and
' enregistrerCouleur reads fifty swatches (thirty-six on this form and fourteen on Phoneme2) into
' a list of HTML color strings and serializes it. afficherCouleur reads such a list back by
' position, so the order of the save list and the indexes in the load routine must stay in step,
' because the file stores no names. The check box handlers only recolor their own label, and the
' clear button unchecks every check box and formatting option at once.
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Partial Public Class phoneme
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Limits what the colors file may rebuild during deserialization: BinaryFormatter asks this
    ''' binder about each type recorded in the stream, and only the string list and its parts are
    ''' let through.
    ''' </summary>
    Private Class ListeCouleursBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Receives the assembly and type names as written in the stream and must return the Type
        ''' to instantiate; throwing here aborts the whole Deserialize call, which afficherCouleur
        ''' then reports through its message box.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' Joins the two names into an assembly-qualified name; if it cannot be resolved,
            ' Type.GetType returns Nothing, which matches none of the accepted types below and so
            ' also ends in the exception.
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
            ' String() is accepted alongside List(Of String) because a List(Of T) serializes its
            ' contents as an internal array of T, so a file written by enregistrerCouleur records
            ' all three types.
            If t Is GetType(List(Of String)) OrElse t Is GetType(String) OrElse t Is GetType(String()) Then
                Return t
            End If
            ' Any other type named in a .dat file stops loading before an object of that type is
            ' created.
            Throw New SerializationException("Type non autorisé dans le fichier des couleurs")
        End Function
    End Class

    ''' <summary>
    ''' Shows a checked phoneme box in red and an unchecked one in black, so the label color mirrors
    ''' the Checked state; each handler below repeats this pattern for its own box.
    ''' </summary>
    Private Sub CheckBoxM_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxM.CheckedChanged
        If CheckBoxM.Checked = True Then
            CheckBoxM.ForeColor = Color.Red
        Else
            CheckBoxM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxN_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxN.CheckedChanged
        If CheckBoxN.Checked = True Then
            CheckBoxN.ForeColor = Color.Red
        Else
            CheckBoxN.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxGn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxGn.CheckedChanged
        If CheckBoxGn.Checked = True Then
            CheckBoxGn.ForeColor = Color.Red
        Else
            CheckBoxGn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxP_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxP.CheckedChanged
        If CheckBoxP.Checked = True Then
            CheckBoxP.ForeColor = Color.Red
        Else
            CheckBoxP.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxR_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxR.CheckedChanged
        If CheckBoxR.Checked = True Then
            CheckBoxR.ForeColor = Color.Red
        Else
            CheckBoxR.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxT_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxT.CheckedChanged
        If CheckBoxT.Checked = True Then
            CheckBoxT.ForeColor = Color.Red
        Else
            CheckBoxT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxV_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxV.CheckedChanged
        If CheckBoxV.Checked = True Then
            CheckBoxV.ForeColor = Color.Red
        Else
            CheckBoxV.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxZ_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxZ.CheckedChanged
        If CheckBoxZ.Checked = True Then
            CheckBoxZ.ForeColor = Color.Red
        Else
            CheckBoxZ.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxCh_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCh.CheckedChanged
        If CheckBoxCh.Checked = True Then
            CheckBoxCh.ForeColor = Color.Red
        Else
            CheckBoxCh.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxIng_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIng.CheckedChanged
        If CheckBoxIng.Checked = True Then
            CheckBoxIng.ForeColor = Color.Red
        Else
            CheckBoxIng.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxOn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxOn.CheckedChanged
        If CheckBoxOn.Checked = True Then
            CheckBoxOn.ForeColor = Color.Red
        Else
            CheckBoxOn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxIon_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIon.CheckedChanged
        If CheckBoxIon.Checked = True Then
            CheckBoxIon.ForeColor = Color.Red
        Else
            CheckBoxIon.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxOi_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxOi.CheckedChanged
        If CheckBoxOi.Checked = True Then
            CheckBoxOi.ForeColor = Color.Red
        Else
            CheckBoxOi.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxOin_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxOin.CheckedChanged
        If CheckBoxOin.Checked = True Then
            CheckBoxOin.ForeColor = Color.Red
        Else
            CheckBoxOin.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxIn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIn.CheckedChanged
        If CheckBoxIn.Checked = True Then
            CheckBoxIn.ForeColor = Color.Red
        Else
            CheckBoxIn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxIen_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIen.CheckedChanged
        If CheckBoxIen.Checked = True Then
            CheckBoxIen.ForeColor = Color.Red
        Else
            CheckBoxIen.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxUn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxUn.CheckedChanged
        If CheckBoxUn.Checked = True Then
            CheckBoxUn.ForeColor = Color.Red
        Else
            CheckBoxUn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxAn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAn.CheckedChanged
        If CheckBoxAn.Checked = True Then
            CheckBoxAn.ForeColor = Color.Red
        Else
            CheckBoxAn.ForeColor = Color.Black
        End If
    End Sub

    Private Sub CheckBoxIl_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIl.CheckedChanged
        If CheckBoxIl.Checked = True Then
            CheckBoxIl.ForeColor = Color.Red
        Else
            CheckBoxIl.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The underline option follows the same red-when-checked rule as the phoneme boxes.
    ''' </summary>
    Private Sub souligne_CheckedChanged(sender As Object, e As EventArgs) Handles souligne.CheckedChanged
        If souligne.Checked Then
            souligne.ForeColor = Color.Red
        Else
            souligne.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every phoneme box and the gras, col, souligne and CheckBoxMuette options in one
    ''' click. Setting Checked raises CheckedChanged only when the value actually changes, so a box
    ''' that was checked and has a handler above turns back to black here, while boxes that are
    ''' already clear are left alone.
    ''' </summary>
    Private Sub BtnDeselectionner_Click(sender As Object, e As EventArgs) Handles BtnDeselectionner.Click
        CheckBoxA.Checked = False
        CheckBoxAi.Checked = False
        CheckBoxAn.Checked = False
        CheckBoxB.Checked = False
        CheckBoxCh.Checked = False
        CheckBoxD.Checked = False
        CheckBoxEu.Checked = False
        CheckBoxEz.Checked = False
        CheckBoxF.Checked = False
        CheckBoxG.Checked = False
        CheckBoxGn.Checked = False
        CheckBoxI.Checked = False
        CheckBoxIen.Checked = False
        CheckBoxIl.Checked = False
        CheckBoxIn.Checked = False
        CheckBoxIng.Checked = False
        CheckBoxIon.Checked = False
        CheckBoxJ.Checked = False
        CheckBoxK.Checked = False
        CheckBoxL.Checked = False
        CheckBoxM.Checked = False
        CheckBoxN.Checked = False
        CheckBoxO.Checked = False
        CheckBoxOi.Checked = False
        CheckBoxOin.Checked = False
        CheckBoxOn.Checked = False
        CheckBoxOu.Checked = False
        CheckBoxP.Checked = False
        CheckBoxR.Checked = False
        CheckBoxS.Checked = False
        CheckBoxT.Checked = False
        CheckBoxU.Checked = False
        CheckBoxUn.Checked = False
        CheckBoxV.Checked = False
        CheckBoxZ.Checked = False
        gras.Checked = False
        col.Checked = False
        souligne.Checked = False
        CheckBoxMuette.Checked = False
    End Sub

    ''' <summary>
    ''' Writes the fifty swatch colors to a .dat file. With no argument or an empty string, it asks
    ''' for a path through a save dialog and returns silently when the user cancels; a caller that
    ''' passes a path skips the dialog and writes there directly.
    ''' </summary>
    Public Sub enregistrerCouleur(Optional ByVal fichier As String = "")
        Dim formatter As New BinaryFormatter
        Dim oWriter As FileStream
        ' Collects the colors in a fixed order that afficherCouleur relies on when it reads them
        ' back by index.
        Dim liste As New List(Of String)

        Dim enregistrer As New System.Windows.Forms.SaveFileDialog()

        If fichier.Length = 0 Then
            enregistrer.DefaultExt = "*.dat"
            enregistrer.Filter = "DAT Files|*.dat"
            Dim resultCherche As DialogResult = enregistrer.ShowDialog()
            ' Both an OK result and a non-empty file name are required; anything else leaves the
            ' method without touching the disk.
            If (resultCherche = DialogResult.OK And enregistrer.FileName.Length > 0) Then
                fichier = enregistrer.FileName
            Else
                Exit Sub
            End If
        End If
        Try
            ' FileMode.Create truncates an existing file, so a previous palette at that path is
            ' fully replaced rather than merged.
            oWriter = New FileStream(fichier, FileMode.Create)
            ' ToHtml turns each BackColor into text: a known named color keeps its name, and any
            ' other color becomes #RRGGBB. For example, Color.FromArgb(255, 128, 0) gives
            ' "#FF8000", and the alpha channel is not kept. The position in this list is the only
            ' key to a swatch, running from index 0 for CouleurA to 49 for CouleurTL.
            liste.Add(ColorTranslator.ToHtml(CouleurA.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurE.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurET.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurAI.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurO.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurI.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurOU.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurU.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurB.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurS.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurK.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurD.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurF.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurG.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurJ.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurL.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurM.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurGN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurP.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurR.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurT.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurV.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurZ.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurCH.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurING.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurON.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurION.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurOI.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurOIN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurAN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurUN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurIN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurIEN.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurAIL.BackColor))
            liste.Add(ColorTranslator.ToHtml(CouleurMuette.BackColor))
            ' Entries 36 to 49 come from the cluster swatches on Phoneme2, so that form's controls
            ' are read when saving, and afficherCouleur writes back into the same controls.
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurBR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurCR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurDR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurFR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurGR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurPR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurTR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurVR.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurBL.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurCL.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurFL.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurGL.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurPL.BackColor))
            liste.Add(ColorTranslator.ToHtml(Phoneme2.CouleurTL.BackColor))

            ' The whole list is serialized as a single object graph, and afficherCouleur's binder
            ' accepts exactly the types this produces.
            formatter.Serialize(oWriter, liste)

            oWriter.Close()
        Catch ex As Exception
            ' Any failure while opening or writing, such as a path that cannot be created, ends
            ' with this message; the caller gets no result telling it the save did not happen.
            MsgBox("erreur à la création du fichier des couleurs")
        End Try
    End Sub

    ''' <summary>
    ''' Always goes through the save dialog because no path is passed.
    ''' </summary>
    Private Sub EnregistrerConfig_Click(sender As Object, e As EventArgs) Handles EnregistrerConfig.Click
        enregistrerCouleur()
    End Sub

    ''' <summary>
    ''' Loads a palette written by enregistrerCouleur and applies it to the swatches. As with
    ''' saving, an empty argument opens a file dialog and cancelling returns with nothing changed,
    ''' while an explicit path is read directly.
    ''' </summary>
    Public Sub afficherCouleur(Optional ByVal fichier As String = "")
        Dim formatter As New BinaryFormatter
        Dim oReader As FileStream = Nothing
        Dim liste As New List(Of String)
        Dim ouvrir As New System.Windows.Forms.OpenFileDialog()
        Try
            If fichier.Length = 0 Then
                ouvrir.Filter = "DAT Files|*.dat"
                Dim result As DialogResult = ouvrir.ShowDialog()
                If (result = DialogResult.OK And ouvrir.FileName.Length > 0) Then
                    fichier = ouvrir.FileName
                Else
                    ' Exit Sub inside Try still runs the Finally block, where oReader is still
                    ' Nothing, so nothing is closed there.
                    Exit Sub
                End If
            End If

            ' FileMode.Open fails if the file does not exist; that exception goes to the Catch
            ' below before any swatch is changed.
            oReader = New FileStream(fichier, FileMode.Open)
            ' The binder is set before Deserialize so that every type in the stream is checked as
            ' it is read.
            formatter.Binder = New ListeCouleursBinder()
            ' The cast throws if the stream holds some other accepted object, for example a lone
            ' String, and the Catch below reports it.
            liste = CType(formatter.Deserialize(oReader), List(Of String))

            ' Indexes must match the order of liste.Add in enregistrerCouleur. Colors are applied
            ' one at a time, so if the list has fewer than fifty entries or an entry is something
            ' FromHtml cannot parse, the swatches set before the bad index keep their new colors
            ' and the rest keep their old ones.
            CouleurA.BackColor = ColorTranslator.FromHtml(liste(0))
            CouleurE.BackColor = ColorTranslator.FromHtml(liste(1))
            CouleurET.BackColor = ColorTranslator.FromHtml(liste(2))
            CouleurAI.BackColor = ColorTranslator.FromHtml(liste(3))
            CouleurO.BackColor = ColorTranslator.FromHtml(liste(4))
            CouleurI.BackColor = ColorTranslator.FromHtml(liste(5))
            CouleurOU.BackColor = ColorTranslator.FromHtml(liste(6))
            CouleurU.BackColor = ColorTranslator.FromHtml(liste(7))
            CouleurB.BackColor = ColorTranslator.FromHtml(liste(8))
            CouleurS.BackColor = ColorTranslator.FromHtml(liste(9))
            CouleurK.BackColor = ColorTranslator.FromHtml(liste(10))
            CouleurD.BackColor = ColorTranslator.FromHtml(liste(11))
            CouleurF.BackColor = ColorTranslator.FromHtml(liste(12))
            CouleurG.BackColor = ColorTranslator.FromHtml(liste(13))
            CouleurJ.BackColor = ColorTranslator.FromHtml(liste(14))
            CouleurL.BackColor = ColorTranslator.FromHtml(liste(15))
            CouleurM.BackColor = ColorTranslator.FromHtml(liste(16))
            CouleurN.BackColor = ColorTranslator.FromHtml(liste(17))
            CouleurGN.BackColor = ColorTranslator.FromHtml(liste(18))
            CouleurP.BackColor = ColorTranslator.FromHtml(liste(19))
            CouleurR.BackColor = ColorTranslator.FromHtml(liste(20))
            CouleurT.BackColor = ColorTranslator.FromHtml(liste(21))
            CouleurV.BackColor = ColorTranslator.FromHtml(liste(22))
            CouleurZ.BackColor = ColorTranslator.FromHtml(liste(23))
            CouleurCH.BackColor = ColorTranslator.FromHtml(liste(24))
            CouleurING.BackColor = ColorTranslator.FromHtml(liste(25))
            CouleurON.BackColor = ColorTranslator.FromHtml(liste(26))
            CouleurION.BackColor = ColorTranslator.FromHtml(liste(27))
            CouleurOI.BackColor = ColorTranslator.FromHtml(liste(28))
            CouleurOIN.BackColor = ColorTranslator.FromHtml(liste(29))
            CouleurAN.BackColor = ColorTranslator.FromHtml(liste(30))
            CouleurUN.BackColor = ColorTranslator.FromHtml(liste(31))
            CouleurIN.BackColor = ColorTranslator.FromHtml(liste(32))
            CouleurIEN.BackColor = ColorTranslator.FromHtml(liste(33))
            CouleurAIL.BackColor = ColorTranslator.FromHtml(liste(34))
            CouleurMuette.BackColor = ColorTranslator.FromHtml(liste(35))
            ' Positions 36 to 49 go back to the Phoneme2 cluster swatches, mirroring the save
            ' order.
            Phoneme2.CouleurBR.BackColor = ColorTranslator.FromHtml(liste(36))
            Phoneme2.CouleurCR.BackColor = ColorTranslator.FromHtml(liste(37))
            Phoneme2.CouleurDR.BackColor = ColorTranslator.FromHtml(liste(38))
            Phoneme2.CouleurFR.BackColor = ColorTranslator.FromHtml(liste(39))
            Phoneme2.CouleurGR.BackColor = ColorTranslator.FromHtml(liste(40))
            Phoneme2.CouleurPR.BackColor = ColorTranslator.FromHtml(liste(41))
            Phoneme2.CouleurTR.BackColor = ColorTranslator.FromHtml(liste(42))
            Phoneme2.CouleurVR.BackColor = ColorTranslator.FromHtml(liste(43))
            Phoneme2.CouleurBL.BackColor = ColorTranslator.FromHtml(liste(44))
            Phoneme2.CouleurCL.BackColor = ColorTranslator.FromHtml(liste(45))
            Phoneme2.CouleurFL.BackColor = ColorTranslator.FromHtml(liste(46))
            Phoneme2.CouleurGL.BackColor = ColorTranslator.FromHtml(liste(47))
            Phoneme2.CouleurPL.BackColor = ColorTranslator.FromHtml(liste(48))
            Phoneme2.CouleurTL.BackColor = ColorTranslator.FromHtml(liste(49))

            oReader.Close()
        Catch ex As Exception
            ' A missing file, a rejected type, a short list and an unparseable color all end here
            ' with the same generic message.
            MsgBox("Erreur lors du traitement du fichier des couleurs")
        Finally
            ' Closes the stream when an exception skipped the Close above; on the normal path the
            ' stream is already closed, and closing a FileStream again has no further effect.
            If oReader IsNot Nothing Then oReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Always shows the open dialog, since no path is passed.
    ''' </summary>
    Private Sub ChargerCouleur_Click(sender As Object, e As EventArgs) Handles ChargerCouleur.Click
        afficherCouleur()
    End Sub

    ''' <summary>
    ''' Lets the user pick a new color for the swatch; if the dialog is closed with anything but OK,
    ''' the swatch keeps its color. Couleur.Color is not preset, so the dialog opens on its own
    ''' default color rather than the swatch's current one.
    ''' </summary>
    Private Sub CouleurA_Click(sender As Object, e As EventArgs) Handles CouleurA.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurA.BackColor = Couleur.Color
    End Sub

    ''' <summary>
    ''' Resets the whole text of Editeur.RichTextBox1 to the default font and size in regular style
    ''' and black, which replaces any phoneme coloring, bold or underline already applied to it.
    ''' </summary>
    Private Sub BtnRAZ_Click(sender As Object, e As EventArgs) Handles BtnRAZ.Click
        ' SuspendreEchoCar is a shared flag that is raised for the length of this reformatting and
        ' lowered at the end, so code elsewhere that reads it sees True only while the selection
        ' is being changed here.
        SuspendreEchoCar = True
        With Editeur.RichTextBox1
            ' Selecting all the text makes the Selection properties below apply to every character
            ' at once.
            .SelectAll()
            ' PoliceDefaut and TaillePDefaut supply the family and size, and FontStyle.Regular
            ' drops bold, italic and underline together.
            .SelectionFont = New Font(PoliceDefaut, TaillePDefaut, FontStyle.Regular)
            .SelectionColor = Color.Black
            ' Collapsing the selection to zero length leaves the caret in place without the whole
            ' text staying highlighted.
            .SelectionLength = 0
            ' Refresh forces an immediate repaint so the reset formatting shows at once.
            .Refresh()
        End With
        ' Lowering the flag here restores normal handling for later edits in the editor.
        SuspendreEchoCar = False
    End Sub

    ''' <summary>
    ''' Each remaining swatch handler follows the same pattern: the chosen color is stored only in
    ''' BackColor, and enregistrerCouleur saves it at that swatch's fixed position.
    ''' </summary>
    Private Sub CouleurE_Click(sender As Object, e As EventArgs) Handles CouleurE.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurE.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurET_Click(sender As Object, e As EventArgs) Handles CouleurET.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurET.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurAI_Click(sender As Object, e As EventArgs) Handles CouleurAI.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurAI.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurO_Click(sender As Object, e As EventArgs) Handles CouleurO.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurO.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurI_Click(sender As Object, e As EventArgs) Handles CouleurI.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurI.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurOU_Click(sender As Object, e As EventArgs) Handles CouleurOU.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurOU.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurU_Click(sender As Object, e As EventArgs) Handles CouleurU.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurU.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurB_Click(sender As Object, e As EventArgs) Handles CouleurB.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurB.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurS_Click(sender As Object, e As EventArgs) Handles CouleurS.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurS.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurK_Click(sender As Object, e As EventArgs) Handles CouleurK.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurK.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurD_Click(sender As Object, e As EventArgs) Handles CouleurD.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurD.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurF_Click(sender As Object, e As EventArgs) Handles CouleurF.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurF.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurG_Click(sender As Object, e As EventArgs) Handles CouleurG.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurG.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurJ_Click(sender As Object, e As EventArgs) Handles CouleurJ.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurJ.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurL_Click(sender As Object, e As EventArgs) Handles CouleurL.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurL.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurM_Click(sender As Object, e As EventArgs) Handles CouleurM.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurM.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurN_Click(sender As Object, e As EventArgs) Handles CouleurN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurGN_Click(sender As Object, e As EventArgs) Handles CouleurGN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurGN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurP_Click(sender As Object, e As EventArgs) Handles CouleurP.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurP.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurR_Click(sender As Object, e As EventArgs) Handles CouleurR.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurR.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurT_Click(sender As Object, e As EventArgs) Handles CouleurT.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurT.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurV_Click(sender As Object, e As EventArgs) Handles CouleurV.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurV.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurZ_Click(sender As Object, e As EventArgs) Handles CouleurZ.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurZ.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurCH_Click(sender As Object, e As EventArgs) Handles CouleurCH.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurCH.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurING_Click(sender As Object, e As EventArgs) Handles CouleurING.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurING.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurON_Click(sender As Object, e As EventArgs) Handles CouleurON.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurON.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurION_Click(sender As Object, e As EventArgs) Handles CouleurION.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurION.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurOI_Click(sender As Object, e As EventArgs) Handles CouleurOI.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurOI.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurOIN_Click(sender As Object, e As EventArgs) Handles CouleurOIN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurOIN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurAN_Click(sender As Object, e As EventArgs) Handles CouleurAN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurAN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurIN_Click(sender As Object, e As EventArgs) Handles CouleurIN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurIN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurUN_Click(sender As Object, e As EventArgs) Handles CouleurUN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurUN.BackColor = Couleur.Color
    End Sub

    Private Sub CouleurIEN_Click(sender As Object, e As EventArgs) Handles CouleurIEN.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurIEN.BackColor = Couleur.Color
    End Sub

    ''' <summary>
    ''' CouleurAIL is saved and loaded at index 34, just before CouleurMuette.
    ''' </summary>
    Private Sub CouleurAIL_Click(sender As Object, e As EventArgs) Handles CouleurAIL.Click
        Dim Couleur As New ColorDialog
        If Couleur.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return
        CouleurAIL.BackColor = Couleur.Color
    End Sub

End Class
