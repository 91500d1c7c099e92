' Lets the user choose three colours, for two alternating syllable colours and for silent letters,
' shared with the add-in through VariablesGlobales. Each colour button's BackColor holds the
' pending choice. Loading copies the shared values into the buttons, OK copies them back and asks
' the add-in to save, and Cancel only hides the form.
Imports Microsoft.Office.Tools

Public Class PreferenceS

    Private Sub CouleurSyllabe1_Click(sender As Object, e As EventArgs) Handles CouleurSyllabe1.Click

        Dim dialogue = New Windows.Forms.ColorDialog()

        ' Closing the picker any way other than OK leaves the button's colour unchanged.
        If dialogue.ShowDialog() = DialogResult.OK Then

            CouleurSyllabe1.BackColor = dialogue.Color
        End If

    End Sub

    Private Sub CouleurSyllabe2_Click(sender As Object, e As EventArgs) Handles CouleurSyllabe2.Click
        Dim dialogue = New Windows.Forms.ColorDialog()

        If dialogue.ShowDialog() = DialogResult.OK Then

            CouleurSyllabe2.BackColor = dialogue.Color
        End If

    End Sub

    Private Sub CouleurMuettes_Click(sender As Object, e As EventArgs) Handles CouleurMuettes.Click
        Dim dialogue = New Windows.Forms.ColorDialog()

        If dialogue.ShowDialog() = DialogResult.OK Then

            CouleurMuettes.BackColor = dialogue.Color
        End If

    End Sub

    Private Sub Preference_Load(sender As Object, e As EventArgs) Handles Me.Load

        CouleurSyllabe1.BackColor = VariablesGlobales.Syllabe1Defaut
        CouleurSyllabe2.BackColor = VariablesGlobales.Syllabe2Defaut
        CouleurMuettes.BackColor = VariablesGlobales.MuettesDefaut

    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' The shared values are set before sauvegarderPreferences runs, so the save sees the new
        ' colours.
        VariablesGlobales.Syllabe1Defaut = CouleurSyllabe1.BackColor
        VariablesGlobales.Syllabe2Defaut = CouleurSyllabe2.BackColor
        VariablesGlobales.MuettesDefaut = CouleurMuettes.BackColor
        Globals.ThisAddIn.sauvegarderPreferences()
        Me.Hide()
    End Sub

    Private Sub PreferenceS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CouleurSyllabe1.BackColor = VariablesGlobales.Syllabe1Defaut
        CouleurSyllabe2.BackColor = VariablesGlobales.Syllabe2Defaut
        CouleurMuettes.BackColor = VariablesGlobales.MuettesDefaut

    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        ' Nothing is written back, so the shared colours keep their previous values.
        Me.Hide()
    End Sub

    Private Sub ParametreDefaut_Click(sender As Object, e As EventArgs) Handles ParametreDefaut.Click
        Globals.ThisAddIn.parametreParDefaut()

        ' Re-reads the shared values after the add-in's reset call, so the buttons show what it
        ' left there.
        CouleurSyllabe1.BackColor = VariablesGlobales.Syllabe1Defaut
        CouleurSyllabe2.BackColor = VariablesGlobales.Syllabe2Defaut
        CouleurMuettes.BackColor = VariablesGlobales.MuettesDefaut
    End Sub
End Class
