''' <summary>
''' Main window: the text being read in RichTextBox1 and two tool strips. Each item opens its
''' dialog and, after OK, runs the pass that the dialog prepares on the text.
''' </summary>
Public Class Editeur

    ''' <summary>
    ''' Preferences are kept in a plain file beside MotsOutils.txt, in the working folder, one value
    ''' a line in the order sauvegarderPreferences writes them.
    ''' </summary>
    Private Const FichierPreferences As String = "Preferences.txt"

    ''' <summary>
    ''' The order matters: preferences, or the defaults, must be in place before the font and the
    ''' line spacing are applied to RichTextBox1.
    ''' </summary>
    Private Sub Editeur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Function words that the syllable pass leaves uncoloured, as SetUpMotsOutil saves them.
        Syllabe.liste_outils = New List(Of String)
        ' Without MotsOutils.txt the list stays empty, so no word is left uncoloured by the
        ' syllable pass.
        If IO.File.Exists("MotsOutils.txt") Then Syllabe.liste_outils.AddRange(IO.File.ReadAllLines("MotsOutils.txt"))

        If IO.File.Exists(FichierPreferences) Then
            chargerPreferences()
        Else
            parametreParDefaut()
        End If
        RichTextBox1.Font = New Font(PoliceDefaut, TaillePDefaut, FontStyle.Regular)
        EspacementLignes.RTFspacing(EspacementLigne)
    End Sub

    ''' <summary>
    ''' Saves the preferences held in VariablesGlobales.
    ''' </summary>
    Public Sub sauvegarderPreferences()
        ' Writes fifteen lines whose positions must match the indexes chargerPreferences reads.
        ' Colours are stored as ARGB integers, for example Color.Blue becomes -16776961.
        IO.File.WriteAllLines(FichierPreferences, New String() {PoliceDefaut, CStr(TaillePDefaut),
            CStr(Syllabe1Defaut.ToArgb), CStr(Syllabe2Defaut.ToArgb), CStr(MuettesDefaut.ToArgb),
            CStr(Ligne1Defaut.ToArgb), CStr(Ligne2Defaut.ToArgb), CStr(Ligne3Defaut.ToArgb),
            CStr(SyllabeCF), CStr(fond), Voix, CStr(vitesseLecture), CStr(volumeLecture),
            CStr(EspacementLigne), CStr(EspacementMot)})
    End Sub

    Private Sub chargerPreferences()
        ' A file with fewer than fifteen lines throws on the missing index, and a line that does
        ' not convert throws in CSng, CInt or CBool. Neither case is caught here.
        Dim valeurs() As String = IO.File.ReadAllLines(FichierPreferences)
        PoliceDefaut = valeurs(0)
        TaillePDefaut = CSng(valeurs(1))
        Syllabe1Defaut = Color.FromArgb(CInt(valeurs(2)))
        Syllabe2Defaut = Color.FromArgb(CInt(valeurs(3)))
        MuettesDefaut = Color.FromArgb(CInt(valeurs(4)))
        Ligne1Defaut = Color.FromArgb(CInt(valeurs(5)))
        Ligne2Defaut = Color.FromArgb(CInt(valeurs(6)))
        Ligne3Defaut = Color.FromArgb(CInt(valeurs(7)))
        SyllabeCF = CInt(valeurs(8))
        ' CBool reads back the "True" or "False" that CStr wrote.
        fond = CBool(valeurs(9))
        Voix = valeurs(10)
        vitesseLecture = CInt(valeurs(11))
        volumeLecture = CInt(valeurs(12))
        EspacementLigne = CInt(valeurs(13))
        ' The step below builds a string of EspacementMot - 1 spaces, so 3 gives two extra spaces,
        ' and 0 would make the String constructor throw.
        EspacementMot = CInt(valeurs(14))
        ' As EspacementMots stores it: one space fewer than chosen, the typed space being the first.
        Espace = New String(" "c, EspacementMot - 1)
    End Sub

    ''' <summary>
    ''' Restores the defaults that the dialogs' designers show.
    ''' </summary>
    Public Sub parametreParDefaut()
        PoliceDefaut = "Arial"
        TaillePDefaut = 12
        Syllabe1Defaut = Color.Blue
        Syllabe2Defaut = Color.Red
        MuettesDefaut = Color.LightGray
        Ligne1Defaut = Color.Blue
        Ligne2Defaut = Color.Red
        Ligne3Defaut = Color.LimeGreen
        SyllabeCF = 0
        fond = True
        Voix = "Microsoft Server Speech Text to Speech Voice (fr-FR, Hortense)"
        vitesseLecture = 0
        volumeLecture = 100
        EspacementLigne = 30
        EspacementMot = 1
        ' An empty Espace matches EspacementMot = 1: 1 - 1 gives zero extra spaces after a typed
        ' space.
        Espace = ""
    End Sub

    Private Sub Ouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ouvrir.Click
        Dim ouvrir As New OpenFileDialog
        ouvrir.Filter = "Documents|*.rtf;*.txt;*.odt"
        If ouvrir.ShowDialog() = DialogResult.OK Then
            ' The choice is made on the lower-cased extension. .odt text goes through OdtToText,
            ' and any other file, such as .txt, is read as plain text without formatting.
            Select Case IO.Path.GetExtension(ouvrir.FileName).ToLower
                Case ".rtf"
                    RichTextBox1.LoadFile(ouvrir.FileName, RichTextBoxStreamType.RichText)
                Case ".odt"
                    RichTextBox1.Text = New OdtToText(ouvrir.FileName).ExtractText()
                Case Else
                    RichTextBox1.Text = IO.File.ReadAllText(ouvrir.FileName)
            End Select
            ' Resetting Modified means that closing right after opening does not offer to save.
            RichTextBox1.Modified = False
        End If
    End Sub

    Private Sub Enregistrer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enregistrer1.Click
        Dim enregistrer As New SaveFileDialog
        enregistrer.DefaultExt = "rtf"
        enregistrer.Filter = "RTF|*.rtf"
        If enregistrer.ShowDialog() = DialogResult.OK Then
            ' Documents are saved only as RTF, whatever format they were opened from.
            RichTextBox1.SaveFile(enregistrer.FileName, RichTextBoxStreamType.RichText)
            RichTextBox1.Modified = False
        End If
    End Sub

    Private Sub Editeur_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The result of the save dialog is not used here, so closing always goes on, and the
        ' preferences are saved every time.
        If RichTextBox1.Modified Then Fermeture_Enregistrement.ShowDialog()
        sauvegarderPreferences()
    End Sub

    Private Sub BoutonLettres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLettres.Click
        ' Each pass runs only when its dialog returns OK. Cancel leaves the text untouched.
        If BtLettres.ShowDialog() = DialogResult.OK Then traitementLettres()
    End Sub

    Private Sub BoutonSons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSons.Click
        If phoneme.ShowDialog() = DialogResult.OK Then traitementPhonemes()
    End Sub

    Private Sub BoutonGroupes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonGroupes.Click
        If Phoneme2.ShowDialog() = DialogResult.OK Then traitementPhonemes2()
    End Sub

    Private Sub BoutonSyllabes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSyllabes.Click
        ' The syllable pass opens no dialog and colours the text at once.
        syllabiser()
    End Sub

    Private Sub BoutonLignes2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLignes2.Click
        ColorierLigne2(RichTextBox1)
    End Sub

    Private Sub BoutonLignes3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonLignes3.Click
        ColorierLigne3(RichTextBox1)
    End Sub

    Private Sub BoutonPalette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPalette.Click
        ' Palette, PaletteSon, Son and the search windows open non-modally, so the user can keep
        ' editing while they stay open.
        Palette.Show()
    End Sub

    Private Sub BoutonPaletteSon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPaletteSon.Click
        PaletteSon.Show()
    End Sub

    Private Sub BoutonEspacementLignes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEspacementLignes.Click
        EspacementLignes.ShowDialog()
    End Sub

    Private Sub BoutonEspacementMots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEspacementMots.Click
        EspacementMots.ShowDialog()
    End Sub

    Private Sub BoutonPageOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPageOn.Click
        ' Only one of the two buttons is visible at a time, which shows whether page view is on.
        WYSIWYG_RTF(RichTextBox1, PrintDocument1)
        BoutonPageOn.Visible = False
        BoutonPageOff.Visible = True
    End Sub

    Private Sub BoutonPageOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPageOff.Click
        NoWYSIWYG_RTF(RichTextBox1)
        BoutonPageOn.Visible = True
        BoutonPageOff.Visible = False
    End Sub

    Private Sub BoutonChercher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonChercher.Click
        ' Passing Me as owner keeps the search window above the editor.
        Chercher.Show(Me)
    End Sub

    Private Sub BoutonRemplacer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonRemplacer.Click
        ChercherRemplacerDG.Show(Me)
    End Sub

    Private Sub BoutonPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonPreferences.Click
        Preference.ShowDialog()
    End Sub

    Private Sub BoutonMotsOutils_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonMotsOutils.Click
        SetUpMotsOutil.ShowDialog()
    End Sub

    Private Sub BoutonSon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonSon.Click
        Son.Show()
    End Sub

    Private Sub BoutonEchoMot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEchoMot.Click
        ' Word echo starts through Son before the flag is set. Turning it off only clears the flag
        ' and swaps the buttons back.
        Son.DemarrerEcho()
        EchoOn = True
        BoutonEchoMot.Visible = False
        BoutonEchoMotOff.Visible = True
    End Sub

    Private Sub BoutonEchoMotOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEchoMotOff.Click
        EchoOn = False
        BoutonEchoMot.Visible = True
        BoutonEchoMotOff.Visible = False
    End Sub

    ''' <summary>
    ''' demarrerEchoCar hides both buttons and sets EchocaracOn back to False when the voice is
    ''' missing.
    ''' </summary>
    Private Sub BoutonEchoCarOn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEchoCarOn.Click
        ' The flag and buttons are switched before demarrerEchoCar runs, so its reset on a missing
        ' voice is the state that remains.
        EchocaracOn = True
        BoutonEchoCarOn.Visible = False
        BoutonEchoCarOff.Visible = True
        SapiVoix()
        demarrerEchoCar()
    End Sub

    Private Sub BoutonEchoCarOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoutonEchoCarOff.Click
        EchocaracOn = False
        BoutonEchoCarOn.Visible = True
        BoutonEchoCarOff.Visible = False
    End Sub

    ''' <summary>
    ''' A typed space ends a word: it is read aloud in word echo and its syllables coloured while
    ''' typing, then the extra spaces of the word spacing follow the space.
    ''' </summary>
    Private Sub RichTextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles RichTextBox1.KeyPress
        ' Every key is spoken, the space included, unless SuspendreEchoCar is set. With And, both
        ' sides are evaluated.
        If EchocaracOn And Not SuspendreEchoCar Then parler(e.KeyChar)
        ' The space is inserted by the code itself, and Handled stops the box from adding its own.
        ' The word is coloured after that space, and then the extra spaces follow. For example,
        ' with EspacementMot = 3 one typed space plus Espace gives three spaces.
        If e.KeyChar = " "c Then
            If EchoOn Then Son.EchoMot()
            RichTextBox1.SelectedText = " "
            If SyllabeCF = 1 Then syllabeUnMot()
            RichTextBox1.SelectedText = Espace
            e.Handled = True
        End If
    End Sub

    Private Sub RichTextBox1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles RichTextBox1.MouseClick
        ' The caret position after the click is passed, so the word being read is the one at the
        ' caret.
        If EchoOn Then Son.EchoMotSouris(RichTextBox1.SelectionStart)
    End Sub

End Class
