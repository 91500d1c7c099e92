' A dialog for choosing the speech voice, reading speed, volume and the fond option, stored in the
' shared values Voix, vitesseLecture, volumeLecture and fond. Load lists the installed voices by
' language, fills ChoixVoix with one label per recognised voice and preselects the label whose
' voice equals the current Voix. Picking a label maps it back to a full voice name. Every control
' writes its shared value as soon as it changes, so OK and Cancel only set the dialog result.
Imports Microsoft.Speech.Synthesis

Public Class ConfigurerVoix

    ''' <summary>
    ''' Fallback for "Anglais"; Load replaces it with the name of the last English voice it finds.
    ''' </summary>
    Private voixAnglais As String = "Microsoft Server Speech Text to Speech Voice (en-GB, Hazel)"
    ''' <summary>
    ''' Stays False until Load has set the radio buttons, so the radio handlers skip the changes
    ''' made while the form is being built.
    ''' </summary>
    Private chargementTermine As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also fires when Load sets SelectedIndex. A label outside these cases, or no selection,
    ''' leaves Voix unchanged.
    ''' </summary>
    Private Sub ChoixVoix_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChoixVoix.SelectedIndexChanged

        Dim selectionVoix As String
        selectionVoix = ChoixVoix.SelectedItem

        Select Case selectionVoix
            Case "Français-CA"
                Voix = "Microsoft Server Speech Text to Speech Voice (fr-CA, Harmonie)"
            Case "Français-FR"
                Voix = "Microsoft Server Speech Text to Speech Voice (fr-FR, Hortense)"
            Case "Anglais"
                Voix = voixAnglais
            Case "Espagnol"
                Voix = "Microsoft Server Speech Text to Speech Voice (es-ES, Helena)"
            Case "Allemand"
                Voix = "Microsoft Server Speech Text to Speech Voice (de-DE, Hedda)"
            Case "Italien"
                Voix = "Microsoft Server Speech Text to Speech Voice (it-IT, Lucia)"

        End Select

    End Sub

    Private Sub ConfigurerVoix_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim countryCode As String
        Dim indexParenthese As Integer

        Dim indexTiret As Integer
        Dim regionCode As String

        ' Used only to list the installed voices and disposed after the loop.
        Dim synthesizer As SpeechSynthesizer = New SpeechSynthesizer

        '---Effacer le combobox observateur---'
        ChoixVoix.Items.Clear()
        '-------------------------------------'

        '----Rechercher les voix installées----'
        For Each voiceInstalled As InstalledVoice In synthesizer.GetInstalledVoices()
            Dim info As VoiceInfo

            ' Get voice info
            info = voiceInstalled.VoiceInfo

            '---Extraire le code language de VoiceInfo et deduire le language---'
            indexParenthese = InStr(1, info.Name, "(")
            ' InStr is 1-based and returns 0 when nothing is found. For "Microsoft Server Speech
            ' Text to Speech Voice (fr-CA, Harmonie)", the two characters after "(" give "fr" and
            ' those after the first "-" give "CA". A name without "(" yields "Mi" and matches no
            ' case.
            indexTiret = InStr(1, info.Name, "-")
            countryCode = Mid(info.Name, indexParenthese + 1, 2)
            regionCode = Mid(info.Name, indexTiret + 1, 2)

            Select Case countryCode
                Case "fr"
                    ' Any French region other than FR is listed as Français-CA.
                    If regionCode = ("FR") Then
                        ChoixVoix.Items.Add("Français-FR")
                        If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Français-FR")
                    Else
                        ChoixVoix.Items.Add("Français-CA")
                        If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Français-CA")
                    End If
                Case "en"
                    ' Set before the selection below so that the selection handler maps "Anglais"
                    ' to this installed name.
                    voixAnglais = info.Name
                    ChoixVoix.Items.Add("Anglais")
                    If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Anglais")
                Case "es"
                    ChoixVoix.Items.Add("Espagnol")
                    If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Espagnol")
                Case "de"
                    ChoixVoix.Items.Add("Allemand")
                    If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Allemand")
                Case "it"
                    ChoixVoix.Items.Add("Italien")
                    If Voix = info.Name Then ChoixVoix.SelectedIndex = ChoixVoix.Items.IndexOf("Italien")

            End Select

        Next
        synthesizer.Dispose()
        '--------------------------------------'
        TrackBarVitesse.Value = vitesseLecture
        TrackBarVolume.Value = volumeLecture
        FondO.Checked = fond
        FondN.Checked = Not fond
        ' Set last so the Checked assignments above do not write fond.
        chargementTermine = True

    End Sub


    Private Sub FondN_CheckedChanged(sender As Object, e As EventArgs) Handles FondN.CheckedChanged
        If chargementTermine Then fond = False
    End Sub

    ''' <summary>
    ''' This also runs when the designer checks FondO while building the form; fond is only written after Load.
    ''' </summary>
    Private Sub FondO_CheckedChanged(sender As Object, e As EventArgs) Handles FondO.CheckedChanged
        If chargementTermine Then fond = True
    End Sub

    ''' <summary>
    ''' Scroll fires for mouse and keyboard moves, so vitesseLecture follows the slider at once.
    ''' </summary>
    Private Sub TrackBarVitesse_Scroll(sender As Object, e As EventArgs) Handles TrackBarVitesse.Scroll
        vitesseLecture = TrackBarVitesse.Value
    End Sub

    Private Sub TrackBarVolume_Scroll(sender As Object, e As EventArgs) Handles TrackBarVolume.Scroll
        volumeLecture = TrackBarVolume.Value
    End Sub


End Class
