' Saves and restores the ticked state of the sound checkboxes on this form and on Phoneme2 as a
' single serialized List(Of Boolean) in a .dat file chosen by the user. Saving reads the 49 boxes
' in a fixed order: 35 from this form, then 14 from Phoneme2. Loading uses that same order by
' index. Loading also installs SelectionBinder, so the file can only come back as a list of
' booleans. Both buttons simply call the matching public routine, and any failure ends in one
' message box.
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary


Partial Public Class phoneme
    Inherits System.Windows.Forms.Form

    ' N'autorise que la liste de booléens lors de la lecture du fichier
    Private Class SelectionBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Joins the type and assembly names and resolves them, then returns the type only if it is
        ''' exactly List(Of Boolean). Any other type, including a name Type.GetType cannot resolve
        ''' to anything, raises SerializationException. That exception stops Deserialize and lands
        ''' in the Catch of ChargerSelectionSon.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName)
            If t Is GetType(List(Of Boolean)) Then Return t
            Throw New SerializationException("Type non autorisé : " & typeName)
        End Function
    End Class

    ' === Charger fichier Sons ===

    Public Sub ChargerSelectionSon()
        Dim Filename As String
        Dim fs As FileStream = Nothing
        Dim bf As New BinaryFormatter
        Dim selection As New List(Of Boolean)

        Dim ofd As OpenFileDialog = New OpenFileDialog

        Try
            ofd.Filter = "DAT Files|*.dat"
            ' Cancelling the dialog exits before any stream is opened, so the Finally block has
            ' nothing to close.
            If ofd.ShowDialog = DialogResult.OK And ofd.FileName.Length > 0 Then Filename = ofd.FileName Else Exit Sub

            fs = New FileStream(Filename, FileMode.Open)
            ' The binder has to be set before Deserialize so that every type named in the stream
            ' passes through BindToType.
            bf.Binder = New SelectionBinder
            selection = CType(bf.Deserialize(fs), List(Of Boolean)) 'récupérer valeurs checkbox du fichier

            ' Each index must match the position of the matching Add call in
            ' EnregisterSelectionSon. Indices 0 to 34 belong to this form and 35 to 48 to
            ' Phoneme2. With a 40-entry file, reading index 40 throws after Phoneme2.CheckBoxDR
            ' (index 39) has been set, so the later boxes keep their old state. Entries past 48
            ' are ignored.
            CheckBoxA.Checked = selection.Item(0)
            CheckBoxAi.Checked = selection.Item(1)
            CheckBoxAn.Checked = selection.Item(2)

            CheckBoxB.Checked = selection.Item(3)
            CheckBoxCh.Checked = selection.Item(4)
            CheckBoxD.Checked = selection.Item(5)

            CheckBoxEu.Checked = selection.Item(6)
            CheckBoxEz.Checked = selection.Item(7)

            CheckBoxF.Checked = selection.Item(8)

            CheckBoxG.Checked = selection.Item(9)
            CheckBoxGn.Checked = selection.Item(10)

            CheckBoxI.Checked = selection.Item(11)
            CheckBoxIen.Checked = selection.Item(12)
            CheckBoxIl.Checked = selection.Item(13)
            CheckBoxIn.Checked = selection.Item(14)
            CheckBoxIng.Checked = selection.Item(15)
            CheckBoxIon.Checked = selection.Item(16)

            CheckBoxJ.Checked = selection.Item(17)

            CheckBoxK.Checked = selection.Item(18)

            CheckBoxL.Checked = selection.Item(19)

            CheckBoxM.Checked = selection.Item(20)

            CheckBoxN.Checked = selection.Item(21)

            CheckBoxO.Checked = selection.Item(22)
            CheckBoxOi.Checked = selection.Item(23)
            CheckBoxOin.Checked = selection.Item(24)
            CheckBoxOn.Checked = selection.Item(25)
            CheckBoxOu.Checked = selection.Item(26)

            CheckBoxP.Checked = selection.Item(27)

            CheckBoxR.Checked = selection.Item(28)

            CheckBoxS.Checked = selection.Item(29)
            CheckBoxT.Checked = selection.Item(30)

            CheckBoxU.Checked = selection.Item(31)
            CheckBoxUn.Checked = selection.Item(32)

            CheckBoxV.Checked = selection.Item(33)

            CheckBoxZ.Checked = selection.Item(34)

            ' The Phoneme2 boxes follow the 35 boxes of this form, starting at index 35.
            Phoneme2.CheckBoxBL.Checked = selection.Item(35)
            Phoneme2.CheckBoxBR.Checked = selection.Item(36)
            Phoneme2.CheckBoxCL.Checked = selection.Item(37)
            Phoneme2.CheckBoxCR.Checked = selection.Item(38)
            Phoneme2.CheckBoxDR.Checked = selection.Item(39)
            Phoneme2.CheckBoxFL.Checked = selection.Item(40)
            Phoneme2.CheckBoxFR.Checked = selection.Item(41)
            Phoneme2.CheckBoxGL.Checked = selection.Item(42)
            Phoneme2.CheckBoxGR.Checked = selection.Item(43)
            Phoneme2.CheckBoxPL.Checked = selection.Item(44)
            Phoneme2.CheckBoxPR.Checked = selection.Item(45)
            Phoneme2.CheckBoxTL.Checked = selection.Item(46)
            Phoneme2.CheckBoxTR.Checked = selection.Item(47)
            Phoneme2.CheckBoxVR.Checked = selection.Item(48)

            ' Closing here and again in Finally is harmless, because closing a FileStream a second
            ' time does nothing.
            fs.Close()
        Catch ex As Exception
            ' A missing file, a rejected type or a list that is too short all end here with the
            ' same message.
            MsgBox("Erreur lors du traitement du fichier des couleurs")
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    Private Sub ChargerSelection_Click(sender As Object, e As System.EventArgs) Handles ChargerSelection.Click
        ' The button only delegates, so ChargerSelectionSon can also be called from other code.
        ChargerSelectionSon()
    End Sub


    ' === Enregistrer fichier Sons ===

    Public Sub EnregisterSelectionSon()
        Dim Filename As String
        Dim selection As New List(Of Boolean)
        Dim fs As FileStream
        Dim bf As New BinaryFormatter

        Dim sfd As SaveFileDialog = New SaveFileDialog
        sfd.DefaultExt = "*.dat"
        sfd.Filter = "DAT Files|*.dat"
        ' Cancelling exits before the FileStream is created, so no file is touched.
        If sfd.ShowDialog = DialogResult.OK And sfd.FileName.Length > 0 Then Filename = sfd.FileName Else Exit Sub

        Try
            ' FileMode.Create overwrites an existing file from its start, so the old content is
            ' gone once this line runs.
            fs = New FileStream(Filename, FileMode.Create)

            ' The order of these Add calls defines the file layout that ChargerSelectionSon reads
            ' by index. A new box must take the same position in both routines, or older files
            ' will map onto the wrong boxes.
            selection.Add(CheckBoxA.Checked)
            selection.Add(CheckBoxAi.Checked)
            selection.Add(CheckBoxAn.Checked)

            selection.Add(CheckBoxB.Checked)
            selection.Add(CheckBoxCh.Checked)
            selection.Add(CheckBoxD.Checked)

            selection.Add(CheckBoxEu.Checked)
            selection.Add(CheckBoxEz.Checked)

            selection.Add(CheckBoxF.Checked)

            selection.Add(CheckBoxG.Checked)
            selection.Add(CheckBoxGn.Checked)

            selection.Add(CheckBoxI.Checked)
            selection.Add(CheckBoxIen.Checked)
            selection.Add(CheckBoxIl.Checked)
            selection.Add(CheckBoxIn.Checked)
            selection.Add(CheckBoxIng.Checked)
            selection.Add(CheckBoxIon.Checked)

            selection.Add(CheckBoxJ.Checked)

            selection.Add(CheckBoxK.Checked)

            selection.Add(CheckBoxL.Checked)

            selection.Add(CheckBoxM.Checked)

            selection.Add(CheckBoxN.Checked)

            selection.Add(CheckBoxO.Checked)
            selection.Add(CheckBoxOi.Checked)
            selection.Add(CheckBoxOin.Checked)
            selection.Add(CheckBoxOn.Checked)
            selection.Add(CheckBoxOu.Checked)

            selection.Add(CheckBoxP.Checked)

            selection.Add(CheckBoxR.Checked)

            selection.Add(CheckBoxS.Checked)
            selection.Add(CheckBoxT.Checked)

            selection.Add(CheckBoxU.Checked)
            selection.Add(CheckBoxUn.Checked)

            selection.Add(CheckBoxV.Checked)

            selection.Add(CheckBoxZ.Checked)

            ' The 14 Phoneme2 boxes are appended after this form's 35, giving 49 booleans in all.
            selection.Add(Phoneme2.CheckBoxBL.Checked)
            selection.Add(Phoneme2.CheckBoxBR.Checked)
            selection.Add(Phoneme2.CheckBoxCL.Checked)
            selection.Add(Phoneme2.CheckBoxCR.Checked)
            selection.Add(Phoneme2.CheckBoxDR.Checked)
            selection.Add(Phoneme2.CheckBoxFL.Checked)
            selection.Add(Phoneme2.CheckBoxFR.Checked)
            selection.Add(Phoneme2.CheckBoxGL.Checked)
            selection.Add(Phoneme2.CheckBoxGR.Checked)
            selection.Add(Phoneme2.CheckBoxPL.Checked)
            selection.Add(Phoneme2.CheckBoxPR.Checked)
            selection.Add(Phoneme2.CheckBoxTL.Checked)
            selection.Add(Phoneme2.CheckBoxTR.Checked)
            selection.Add(Phoneme2.CheckBoxVR.Checked)

            ' The whole list is written as one List(Of Boolean) object, which is the only type
            ' SelectionBinder accepts when loading.
            bf.Serialize(fs, selection)
            fs.Close()
        Catch ex As Exception
            ' Any exception while writing, such as an access error on the chosen path, shows the
            ' same message.
            MsgBox("Erreur lors du traitement du fichier des couleurs")
        End Try
    End Sub

    Private Sub EnregistrerSelection_Click(sender As System.Object, e As System.EventArgs) Handles EnregistrerSelection.Click
        ' The button only delegates to the public save routine.
        EnregisterSelectionSon()
    End Sub
End Class
