''' <summary>
''' Dialog for editing the editor's display preferences: font name and size, three syllable and
''' silent-letter colours, three line colours, and a syllable-colouring switch. The controls
''' themselves hold the working values. Load copies the shared default variables into them, the
''' pickers change only the controls, and OK copies them back, applies the font to Editeur's
''' RichTextBox1 and asks Editeur to save. The checkbox differs: it writes SyllabeCF at once, so
''' Cancel must restore it, while ParametreDefaut reloads every control from Editeur's reset values.
''' </summary>
Public Class Preference

    ''' <summary>
    ''' Checkbox state at Load or after ParametreDefaut, which Cancel restores.
    ''' </summary>
    Private colorierSylInitial As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Sauvegarde des paramètres

        PoliceDefaut = LabelPolice.Text
        ' The label holds the size as text, so it is converted back to a Single here.
        TaillePDefaut = CSng(LabelTaille.Text)
        Syllabe1Defaut = CouleurSyllabe1.BackColor
        Syllabe2Defaut = CouleurSyllabe2.BackColor
        MuettesDefaut = CouleurMuettes.BackColor
        Ligne1Defaut = CouleurLigne1.BackColor
        Ligne2Defaut = CouleurLigne2.BackColor
        Ligne3Defaut = CouleurLigne3.BackColor

        ' The font is always built with a Regular style, so only the name and size chosen in the
        ' dialog carry over.
        My.Forms.Editeur.RichTextBox1.Font = New Font(PoliceDefaut, TaillePDefaut, FontStyle.Regular)

        ' Save runs only after all the shared variables above have been updated, so it stores the
        ' new values.
        My.Forms.Editeur.sauvegarderPreferences()

        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Setting Checked fires colorierSyl_CheckedChanged, which also resets SyllabeCF. The
        ' colour and font controls need no undo because OK is the only place their values reach
        ' the shared variables.
        colorierSyl.Checked = colorierSylInitial
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub BtnPolice_Click(sender As Object, e As EventArgs) Handles BtnPolice.Click
        Dim police As FontDialog
        Dim str As String
        Dim nomPolice As String
        Dim tailleP As String
        Dim index1, index2 As Integer
        'Créer la police dialogue
        police = New FontDialog()
        ' Starts the dialog on the current default font rather than the label text.
        police.Font = New Font(PoliceDefaut, TaillePDefaut)
        'Ouvre la boite de dialogue
        police.ShowDialog()
        'Récupère la police de la boite de dialogue
        str = police.Font.ToString()

        ' Font.ToString gives text like "[Font: Name=Arial, Size=8.25, Units=3, ...]", so the name
        ' and size are cut out between these keys.
        index1 = str.IndexOf("Name")
        index2 = str.IndexOf("Size")
        ' The name starts 5 characters after "Name" (skipping "Name=") and ends 2 before "Size"
        ' (skipping ", "). For Arial, Name is at 7 and Size at 19, so Substring(12, 5) gives
        ' "Arial".
        nomPolice = str.Substring(index1 + 5, index2 - 7 - index1)

        index1 = index2 + 5
        index2 = str.IndexOf("Units")
        ' The size runs from just after "Size=" up to the ", " before "Units", so 8.25 is read as
        ' "8.25".
        tailleP = str.Substring(index1, index2 - 2 - index1)

        LabelPolice.Text = nomPolice
        LabelTaille.Text = tailleP
    End Sub

    Private Sub CouleurSyllabe1_Click(sender As Object, e As EventArgs) Handles CouleurSyllabe1.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        ' Only an OK in the colour dialog changes the swatch. Its BackColor then holds the choice
        ' until OK_Button_Click stores it.
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurSyllabe1.BackColor = couleur.Color
    End Sub

    Private Sub CouleurSyllabe2_Click(sender As Object, e As EventArgs) Handles CouleurSyllabe2.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurSyllabe2.BackColor = couleur.Color
    End Sub

    Private Sub CouleurMuettes_Click(sender As Object, e As EventArgs) Handles CouleurMuettes.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurMuettes.BackColor = couleur.Color
    End Sub

    Private Sub Preference_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CouleurSyllabe1.BackColor = Syllabe1Defaut
        CouleurSyllabe2.BackColor = Syllabe2Defaut
        CouleurMuettes.BackColor = MuettesDefaut
        LabelPolice.Text = PoliceDefaut
        LabelTaille.Text = CStr(TaillePDefaut)
        CouleurLigne1.BackColor = Ligne1Defaut
        CouleurLigne2.BackColor = Ligne2Defaut
        CouleurLigne3.BackColor = Ligne3Defaut

        If SyllabeCF = 1 Then
            ' Any SyllabeCF value other than 1 leaves the box unchecked. Setting Checked also
            ' fires CheckedChanged, which writes SyllabeCF back as 0 or 1.
            colorierSyl.Checked = True
        Else
            colorierSyl.Checked = False
        End If
        colorierSylInitial = colorierSyl.Checked


    End Sub

    Private Sub CouleurLigne1_Click(sender As Object, e As EventArgs) Handles CouleurLigne1.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurLigne1.BackColor = couleur.Color
    End Sub

    Private Sub CouleurLigne2_Click(sender As Object, e As EventArgs) Handles CouleurLigne2.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurLigne2.BackColor = couleur.Color
    End Sub

    Private Sub CouleurLigne3_Click(sender As Object, e As EventArgs) Handles CouleurLigne3.Click
        Dim couleur As ColorDialog
        couleur = New ColorDialog()
        If couleur.ShowDialog() = System.Windows.Forms.DialogResult.OK Then CouleurLigne3.BackColor = couleur.Color
    End Sub

    Private Sub ParametreDefaut_Click(sender As Object, e As EventArgs) Handles ParametreDefaut.Click
        ' parametreParDefaut is expected to reset the shared variables, since the lines below read
        ' them straight back into the controls.
        My.Forms.Editeur.parametreParDefaut()
        CouleurSyllabe1.BackColor = Syllabe1Defaut
        CouleurSyllabe2.BackColor = Syllabe2Defaut
        CouleurMuettes.BackColor = MuettesDefaut
        LabelPolice.Text = PoliceDefaut
        LabelTaille.Text = CStr(TaillePDefaut)
        CouleurLigne1.BackColor = Ligne1Defaut
        CouleurLigne2.BackColor = Ligne2Defaut
        CouleurLigne3.BackColor = Ligne3Defaut
        colorierSyl.Checked = False
        ' Cancel then keeps the box unchecked instead of restoring its state from Load.
        colorierSylInitial = False

    End Sub

    ''' <summary>
    ''' SyllabeCF changes as soon as the box is clicked; Cancel puts the box, and so SyllabeCF,
    ''' back as it was when the dialog loaded or, after ParametreDefaut, as the defaults set it.
    ''' </summary>
    Private Sub colorierSyl_CheckedChanged(sender As Object, e As EventArgs) Handles colorierSyl.CheckedChanged
        ' Only 1 and 0 are ever written, matching the test in Preference_Load.
        If colorierSyl.Checked Then
            SyllabeCF = 1
        Else
            SyllabeCF = 0
        End If
    End Sub
End Class
