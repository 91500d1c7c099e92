' Stand-in for Microsoft.Speech.Synthesis (the Speech Platform), which is not served here.
' It hands the text to Debian's espeak-ng: Rate maps to -s, Volume to -a, a wave-file output to -w,
' and the voice names the programs select map to espeak-ng voices through SpeechVoices.txt.
' Only the members the programs call are here.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace Microsoft.Speech.Synthesis

    Public Class SpeechSynthesizer
        Implements IDisposable

        Public Event SpeakStarted As EventHandler(Of SpeakStartedEventArgs)
        Public Event SpeakProgress As EventHandler(Of SpeakProgressEventArgs)
        Public Event SpeakCompleted As EventHandler(Of SpeakCompletedEventArgs)

        ''' <summary>From -10 to 10, 0 being espeak-ng's usual speed.</summary>
        Public Property Rate As Integer
        ''' <summary>From 0 to 100.</summary>
        Public Property Volume As Integer = 100

        Private espeakVoice As String
        Private wavePath As String

        ''' <summary>One text to read, with the settings it was asked with.</summary>
        Private Class Reading
            Public Text As String
            Public Arguments As String
            Public WavePath As String
            Public Context As SynchronizationContext
            Public Cancelled As Boolean
        End Class

        Private ReadOnly queue As New Queue(Of Reading)
        Private workerRunning As Boolean
        Private ReadOnly speaking As New Object
        Private current As Reading
        Private player As Process
        Private paused As Boolean
        Private ReadOnly clock As New Stopwatch

        Private Shared voiceTable As List(Of KeyValuePair(Of String, String))

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Dim voices As New List(Of InstalledVoice)
            For Each entry In InstalledVoiceTable()
                voices.Add(New InstalledVoice(New VoiceInfo(entry.Key)))
            Next
            Return voices.AsReadOnly()
        End Function

        Public Sub SelectVoice(name As String)
            For Each entry In InstalledVoiceTable()
                If entry.Key = name Then
                    espeakVoice = entry.Value
                    Return
                End If
            Next
            Throw New ArgumentException("Cannot set voice. No matching voice is installed: " & name, NameOf(name))
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
            wavePath = Nothing
        End Sub

        Public Sub SetOutputToWaveFile(path As String)
            wavePath = path
        End Sub

        ''' <summary>Reads the text and returns when it has been read; events are raised on this thread.</summary>
        Public Sub Speak(textToSpeak As String)
            Dim r = NewReading(textToSpeak, Nothing)
            Dim err = Read(r)
            If err IsNot Nothing Then Throw err
        End Sub

        ''' <summary>Queues the text after those already asked for; events are raised on the caller's synchronization context.</summary>
        Public Sub SpeakAsync(textToSpeak As String)
            Dim r = NewReading(textToSpeak, SynchronizationContext.Current)
            SyncLock queue
                queue.Enqueue(r)
                If Not workerRunning Then
                    workerRunning = True
                    Dim worker As New Thread(AddressOf ReadQueue)
                    worker.IsBackground = True
                    worker.Start()
                End If
            End SyncLock
        End Sub

        ''' <summary>Stops the running espeak-ng and drops the queued texts; each ends with SpeakCompleted, cancelled.</summary>
        Public Sub SpeakAsyncCancelAll()
            SyncLock queue
                For Each r In queue
                    r.Cancelled = True
                Next
                If current IsNot Nothing Then current.Cancelled = True
                Try
                    If player IsNot Nothing AndAlso Not player.HasExited Then player.Kill()
                Catch ex As InvalidOperationException
                End Try
            End SyncLock
        End Sub

        ''' <summary>Stops what is being read or queued; the synthesizer holds nothing else.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            SpeakAsyncCancelAll()
        End Sub

        ''' <summary>Stops the running espeak-ng where it is, and the reading's clock.</summary>
        Public Sub Pause()
            SyncLock queue
                paused = True
                clock.Stop()
                Signal(SIGSTOP)
            End SyncLock
        End Sub

        Public Sub [Resume]()
            SyncLock queue
                paused = False
                If player IsNot Nothing Then clock.Start()
                Signal(SIGCONT)
            End SyncLock
        End Sub

        Private Function NewReading(text As String, context As SynchronizationContext) As Reading
            If espeakVoice Is Nothing AndAlso InstalledVoiceTable().Count > 0 Then espeakVoice = InstalledVoiceTable()(0).Value
            Dim speed = CInt(Math.Round(175 * Math.Pow(3, Rate / 10.0)))
            Dim arguments = String.Format("-s {0} -a {1} -b 1 --stdin", speed, Volume)
            If espeakVoice IsNot Nothing Then arguments = "-v " & espeakVoice & " " & arguments
            Return New Reading With {.Text = text, .Arguments = arguments, .WavePath = wavePath, .Context = context}
        End Function

        Private Sub ReadQueue()
            Do
                Dim r As Reading
                SyncLock queue
                    If queue.Count = 0 Then
                        workerRunning = False
                        Return
                    End If
                    r = queue.Dequeue()
                    current = r
                End SyncLock
                Read(r)
                SyncLock queue
                    current = Nothing
                End SyncLock
            Loop
        End Sub

        ''' <summary>Reads one text, one at a time, raising its events; returns the error that stopped it, if any.</summary>
        Private Function Read(r As Reading) As Exception
            Dim err As Exception = Nothing
            SyncLock speaking
                If Not r.Cancelled Then
                    Raise(r, Sub() RaiseEvent SpeakStarted(Me, New SpeakStartedEventArgs()))
                    Try
                        If r.WavePath Is Nothing Then Play(r) Else WriteWave(r)
                    Catch ex As Exception
                        err = ex
                    End Try
                End If
                Raise(r, Sub() RaiseEvent SpeakCompleted(Me, New SpeakCompletedEventArgs(err, r.Cancelled, Nothing)))
            End SyncLock
            Return err
        End Function

        Private Sub WriteWave(r As Reading)
            WriteEspeakWave(r.Arguments, r.Text, r.WavePath)
            For Each word As Match In Words(r.Text)
                Progress(r, word)
            Next
        End Sub

        ''' <summary>
        ''' The text is first written to a scratch wave file to learn how long it lasts; then espeak-ng
        ''' speaks it while each word is reported when the reading's clock reaches its share of the text.
        ''' </summary>
        Private Sub Play(r As Reading)
            Dim scratch = Path.GetTempFileName()
            Dim duration As Double
            Try
                WriteEspeakWave(r.Arguments, r.Text, scratch)
                Using wave As New BinaryReader(File.OpenRead(scratch))
                    wave.BaseStream.Position = 28
                    duration = (wave.BaseStream.Length - 44) / wave.ReadInt32()
                End Using
            Finally
                File.Delete(scratch)
            End Try

            Dim p = StartEspeak(r.Arguments, r.Text)
            SyncLock queue
                player = p
                clock.Restart()
                If paused Then
                    clock.Stop()
                    Signal(SIGSTOP)
                End If
            End SyncLock
            Try
                Dim found = Words(r.Text)
                Dim i = 0
                Do Until r.Cancelled
                    Dim elapsed = clock.Elapsed.TotalSeconds
                    While i < found.Count AndAlso duration * found(i).Index / r.Text.Length <= elapsed
                        Progress(r, found(i))
                        i += 1
                    End While
                    If elapsed >= duration AndAlso p.HasExited Then Exit Do
                    Thread.Sleep(20)
                Loop
            Finally
                SyncLock queue
                    If r.Cancelled AndAlso Not p.HasExited Then p.Kill()
                    player = Nothing
                    clock.Reset()
                End SyncLock
                p.Dispose()
            End Try
        End Sub

        Private Sub Progress(r As Reading, word As Match)
            Raise(r, Sub() RaiseEvent SpeakProgress(Me, New SpeakProgressEventArgs(word.Index, word.Length)))
        End Sub

        Private Shared Function Words(text As String) As MatchCollection
            Return Regex.Matches(text, "\w+(?:['’-]\w+)*")
        End Function

        ''' <summary>Raises an event on the context the text was asked from, or here when there is none.</summary>
        Private Sub Raise(r As Reading, action As Action)
            If r.Context Is Nothing Then
                action()
            Else
                r.Context.Post(Sub(state) action(), Nothing)
            End If
        End Sub

        Private Shared Function StartEspeak(arguments As String, text As String) As Process
            Dim info As New ProcessStartInfo("espeak-ng", arguments)
            info.UseShellExecute = False
            info.CreateNoWindow = True
            info.RedirectStandardInput = True
            info.RedirectStandardError = True
            Dim p = Process.Start(info)
            p.BeginErrorReadLine()
            Dim bytes = New UTF8Encoding(False).GetBytes(text)
            p.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
            p.StandardInput.Close()
            Return p
        End Function

        ''' <summary>espeak-ng exits with 0 even when it cannot write the file, so the file is checked.</summary>
        Private Shared Sub WriteEspeakWave(arguments As String, text As String, wave As String)
            File.Delete(wave)
            Using p = StartEspeak(arguments & " -w """ & wave & """", text)
                p.WaitForExit()
            End Using
            If Not File.Exists(wave) Then Throw New IOException("espeak-ng could not write " & wave)
        End Sub

        Private Const SIGCONT As Integer = 18
        Private Const SIGSTOP As Integer = 19

        <DllImport("libc", EntryPoint:="kill")>
        Private Shared Function SendSignal(pid As Integer, sig As Integer) As Integer
        End Function

        Private Sub Signal(sig As Integer)
            Try
                If player IsNot Nothing AndAlso Not player.HasExited Then SendSignal(player.Id, sig)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        ''' <summary>
        ''' The voices of SpeechVoices.txt (beside this assembly) whose espeak-ng voice is installed, in
        ''' the file's order: name, then espeak-ng voice. Empty when espeak-ng is not installed.
        ''' </summary>
        Friend Shared Function InstalledVoiceTable() As List(Of KeyValuePair(Of String, String))
            If voiceTable IsNot Nothing Then Return voiceTable
            Dim table As New List(Of KeyValuePair(Of String, String))
            Dim known As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Try
                Dim info As New ProcessStartInfo("espeak-ng", "--voices")
                info.UseShellExecute = False
                info.CreateNoWindow = True
                info.RedirectStandardOutput = True
                Using p = Process.Start(info)
                    known.UnionWith(p.StandardOutput.ReadToEnd().Split(New Char() {" "c, "("c, ")"c, "/"c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries))
                    p.WaitForExit()
                End Using
            Catch ex As Win32Exception
            End Try
            Dim listPath = Path.Combine(Path.GetDirectoryName(GetType(SpeechSynthesizer).Assembly.Location), "SpeechVoices.txt")
            For Each line In File.ReadAllLines(listPath)
                Dim fields = line.Split(ControlChars.Tab)
                If fields.Length = 2 AndAlso Not line.StartsWith("#") AndAlso known.Contains(fields(1)) Then
                    table.Add(New KeyValuePair(Of String, String)(fields(0), fields(1)))
                End If
            Next
            voiceTable = table
            Return table
        End Function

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

    Public Class SpeakStartedEventArgs
        Inherits EventArgs
    End Class

    Public Class SpeakProgressEventArgs
        Inherits EventArgs

        ''' <summary>Where the word starts in the text being read.</summary>
        Public ReadOnly Property CharacterPosition As Integer
        Public ReadOnly Property CharacterCount As Integer

        Friend Sub New(position As Integer, count As Integer)
            CharacterPosition = position
            CharacterCount = count
        End Sub
    End Class

    Public Class SpeakCompletedEventArgs
        Inherits AsyncCompletedEventArgs

        Friend Sub New(err As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(err, cancelled, userState)
        End Sub
    End Class

End Namespace
