''' <summary>
''' Reads characters aloud through one shared speech synthesizer. SapiVoix must run first to store
''' the wanted voice name in Voixcar, demarrerEchoCar then sets up the synthesizer, and parler
''' speaks.
''' </summary>
Module EchoCar
    Dim Info As System.Speech.Synthesis.VoiceInfo
    Private speaker2 As New System.Speech.Synthesis.SpeechSynthesizer()

    Sub SapiVoix()
        ' Cleared first so that, if the voice is not installed, demarrerEchoCar does nothing.
        Voixcar = ""
        For Each aVoice In speaker2.GetInstalledVoices
            Info = aVoice.VoiceInfo
            If Info.Name = "Microsoft Hortense Desktop" Then
                Voixcar = Info.Name
            End If
        Next
    End Sub

    Public Sub demarrerEchoCar()
        If Voixcar <> "" Then
            speaker2.Volume = 100  ' de 0 à 100
            speaker2.Rate = 0     ' de -10 à 10
            Try
                speaker2.SelectVoice(Voixcar)
                speaker2.SetOutputToDefaultAudioDevice()
            Catch ex As Exception
                ' If the voice cannot be selected, echo is switched off and both toggle buttons
                ' are hidden.
                MsgBox("La voix " + Voixcar + " n'est pas installée", MsgBoxStyle.Critical, "Voix de synthèse manquante")
                Editeur.BoutonEchoCarOn.Visible = False
                Editeur.BoutonEchoCarOff.Visible = False
                EchocaracOn = False
            End Try
        End If
    End Sub

    Public Sub parler(caractere)
        ' Speak waits until the text has been spoken.
        speaker2.Speak(caractere)
    End Sub

End Module
