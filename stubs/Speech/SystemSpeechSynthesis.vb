' Stand-in for System.Speech.Synthesis, which needs Windows: the members the programs call, spoken
' by espeak-ng through the Microsoft.Speech.Synthesis stand-in beside it.
Imports System.Collections.ObjectModel

Namespace System.Speech.Synthesis

    Public Class SpeechSynthesizer

        Private ReadOnly engine As New Global.Microsoft.Speech.Synthesis.SpeechSynthesizer

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim voices As New List(Of InstalledVoice)
            For Each voice In engine.GetInstalledVoices()
                voices.Add(New InstalledVoice(New VoiceInfo(voice.VoiceInfo.Name)))
            Next
            Return voices.AsReadOnly()
        End Function

        ''' <summary>From 0 to 100.</summary>
        Public Property Volume As Integer
            Get
                Return engine.Volume
            End Get
            Set(value As Integer)
                ' Neither this setter nor Rate's checks its range, unlike System.Speech, which
                ' throws ArgumentOutOfRangeException outside 0–100 and -10–10.
                engine.Volume = value
            End Set
        End Property

        ''' <summary>From -10 to 10.</summary>
        Public Property Rate As Integer
            Get
                Return engine.Rate
            End Get
            Set(value As Integer)
                engine.Rate = value
            End Set
        End Property

        Public Sub SelectVoice(name As String)
            engine.SelectVoice(name)
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
            engine.SetOutputToDefaultAudioDevice()
        End Sub

        Public Sub Speak(textToSpeak As String)
            engine.Speak(textToSpeak)
        End Sub

    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As VoiceInfo

        Friend Sub New(info As VoiceInfo)
            VoiceInfo = info
        End Sub
    End Class

    Public Class VoiceInfo
        Public ReadOnly Property Name As String

        Friend Sub New(voiceName As String)
            Name = voiceName
        End Sub
    End Class

End Namespace
