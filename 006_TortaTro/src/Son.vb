' Reads the text of the Editeur form's RichTextBox aloud with a SpeechSynthesizer, saves it as a
' WAV file, and speaks single words for an echo mode. The Demarer handler starts a reading and
' stores in debutSelection where the spoken text begins. SpeakProgress adds that offset to each
' word's position to select the word being spoken. SpeakCompleted then clears the highlight and
' puts the caret after the last word. Rate, volume, voice and the LectureOn, EchoOn and fond flags
' are shared globals, and LectureOn tells the event handlers whether a full reading (which moves
' the selection) or an echo is under way.
Imports System.Speech
Imports Microsoft.Speech.Synthesis
Imports System.Text.RegularExpressions

Public Class Son

    ''' <summary>
    ''' One synthesizer serves reading, export and echo, so its output target and settings carry
    ''' over from one use to the next.
    ''' </summary>
    Public WithEvents speaker As New SpeechSynthesizer

    ''' <summary>
    ''' Offset in the editor text where the string handed to the synthesizer begins, so character
    ''' positions reported by the synthesizer can be mapped back into the editor.
    ''' </summary>
    Dim debutSelection As Long
    Dim finSelection As Long
    ''' <summary>
    ''' Editor offset just past the last word reported by SpeakProgress, used by SpeakCompleted to
    ''' place the caret.
    ''' </summary>
    Dim positionfin As Long

    Private Sub ToolStripButtonFermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting DialogResult before closing lets a ShowDialog caller read OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ToolStripButtonExporter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExporter.Click
        Dim filesave As New SaveFileDialog
        filesave.DefaultExt = "*.wav"
        filesave.Filter = "Wave Files|*.wav"
        ' Export always uses the default rate and full volume, not the user's reading settings.
        speaker.Rate = 0
        speaker.Volume = 100

        If filesave.ShowDialog = Windows.Forms.DialogResult.OK And filesave.FileName.Length > 0 Then
            Try
                ' Speak is synchronous here, so the file is complete before output is switched
                ' back to the speakers for later readings.
                speaker.SetOutputToWaveFile(filesave.FileName)
                speaker.Speak(Editeur.RichTextBox1.Text)
                speaker.SetOutputToDefaultAudioDevice()
                MessageBox.Show("Fichier créé avec succès.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Une erreur est survenue lors de la création du fichier." & vbNewLine & ex.Message, "File error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub ToolStripButtonConfigurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonConfigurer.Click
        ConfigurerVoix.ShowDialog()
    End Sub


    Private Sub ToolStripButtonDemarer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDemarer.Click
        ' Settings are reapplied on each start because export and echo change the same
        ' synthesizer.
        speaker.Rate = vitesseLecture
        speaker.Volume = volumeLecture
        Try
            speaker.SelectVoice(Voix)
        Catch ex As Exception
            MsgBox("La voix " & Voix & " n'est pas installée", MsgBoxStyle.Critical, "Voix de synthèse manquante")
            Exit Sub
        End Try

        speaker.SetOutputToDefaultAudioDevice()
        Editeur.RichTextBox1.HideSelection = False

        LectureOn = True
        ' With a selection only that part is read; otherwise the whole text is selected and read
        ' from offset 0, so progress positions need no shift.
        If Editeur.RichTextBox1.SelectedText.Length <> 0 Then
            debutSelection = Editeur.RichTextBox1.SelectionStart
            finSelection = debutSelection + Editeur.RichTextBox1.SelectionLength
            speaker.SpeakAsync(Editeur.RichTextBox1.SelectedText)
        Else
            debutSelection = 0
            Editeur.RichTextBox1.SelectAll()
            finSelection = debutSelection + Editeur.RichTextBox1.SelectionLength
            speaker.SpeakAsync(Editeur.RichTextBox1.SelectedText)
        End If

    End Sub

    Private Sub ToolStripButtonArreter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonArreter.Click
        ' Cancels any queued or running asynchronous speech, then removes the yellow background
        ' from the whole text and collapses the caret to the start.
        speaker.SpeakAsyncCancelAll()
        Editeur.RichTextBox1.HideSelection = True
        Editeur.RichTextBox1.SelectAll()
        Editeur.RichTextBox1.SelectionBackColor = Color.White
        Editeur.RichTextBox1.Select(0, 0)
        LectureOn = False
    End Sub

    Private Sub Son_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim n As Integer = 0
            ' The voices are counted by enumerating the installed list; if there are none, the
            ' speech buttons on the editor are hidden and this form closes.
            For Each item As InstalledVoice In speaker.GetInstalledVoices
                n = n + 1
            Next

            'Si pas de voix, on ferme le form
            If n = 0 Then
                MsgBox("Il n'y a pas de voix installée", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Voix de synthèse manquantes")
                Editeur.BoutonSon.Visible = False
                Editeur.BoutonEchoMot.Visible = False
                Editeur.BoutonEchoMotOff.Visible = False
                Me.Close()
            End If
        Catch ex As Exception
            Editeur.BoutonSon.Visible = False
            Editeur.BoutonEchoMot.Visible = False
            Editeur.BoutonEchoMotOff.Visible = False
        End Try

    End Sub

    Public Sub speaker_SpeakProgress(ByVal sender As Object, ByVal e As Microsoft.Speech.Synthesis.SpeakProgressEventArgs) Handles speaker.SpeakProgress
        ' During an echo (EchoOn without a full reading) only the end position is tracked, so the
        ' user's caret is not moved word by word.
        If EchoOn And Not LectureOn Then
            positionfin = debutSelection + e.CharacterPosition
        Else
            ' For example, a selection starting at 40 with a word reported at position 6, length
            ' 4, selects editor characters 46 to 49 and sets positionfin to 50.
            Editeur.RichTextBox1.Select(debutSelection + e.CharacterPosition, e.CharacterCount)
            positionfin = debutSelection + e.CharacterPosition + e.CharacterCount
        End If
    End Sub

    Public Sub speaker_SpeakCompleted(ByVal sender As Object, ByVal e As Microsoft.Speech.Synthesis.SpeakCompletedEventArgs) Handles speaker.SpeakCompleted

        If EchoOn And Not LectureOn Then
        Else
            Editeur.RichTextBox1.HideSelection = True
            Editeur.RichTextBox1.Select(debutSelection, positionfin + 2)
            Editeur.RichTextBox1.SelectionBackColor = Color.White
            Editeur.RichTextBox1.SelectionStart = positionfin + 1
            Editeur.RichTextBox1.SelectionLength = 0
            LectureOn = False
        End If

    End Sub

    Public Sub speaker_SpeakStarted(ByVal sender As Object, ByVal e As Microsoft.Speech.Synthesis.SpeakStartedEventArgs) Handles speaker.SpeakStarted
        ' At the start of a reading, the current selection gets a yellow background when the fond
        ' option is on.
        If LectureOn AndAlso fond = True Then
            Editeur.RichTextBox1.SelectionBackColor = Color.Yellow
        End If
    End Sub

    Public Sub DemarrerEcho()
        speaker.Rate = vitesseLecture
        speaker.Volume = volumeLecture
        Try
            speaker.SelectVoice(Voix)
        Catch ex As Exception
            MsgBox("La voix " & Voix & " n'est pas installée", MsgBoxStyle.Critical, "Voix de synthèse manquante")
            Exit Sub
        End Try

        Try
            speaker.SetOutputToDefaultAudioDevice()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Finds the word around the caret with two regexes: the first character before a word boundary
    ''' after the caret, and the last character after a boundary before it; the word is spoken
    ''' asynchronously.
    ''' </summary>
    Public Sub EchoMot()
        speaker.SelectVoice(VariablesGlobales.Voix)
        debutSelection = Editeur.RichTextBox1.SelectionStart
        Dim cursorAt As Integer = debutSelection
        Dim findFirstRe As Regex = New Regex(".\b{1}")
        Dim findFirstMatch As Match = findFirstRe.Match(Editeur.RichTextBox1.Text.Substring(cursorAt))
        Dim debutMot As Integer = findFirstMatch.Index
        Dim findLastRe As Regex = New Regex("\b.{1}", RegexOptions.RightToLeft)
        Dim findLastMatch As Match = findLastRe.Match(Editeur.RichTextBox1.Text.Substring(0, cursorAt))
        Dim finMot As Integer = findLastMatch.Index
        Dim mot As String
        Try
            ' The length cursorAt - finMot + debutMot is one less than the span used by
            ' EchoMotSouris, and if Substring fails nothing is spoken.
            mot = Editeur.RichTextBox1.Text.Substring(finMot, (cursorAt - finMot + debutMot))
            speaker.SpeakAsync(mot)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same word search as EchoMot but at a given position, with the word also selected and spoken
    ''' synchronously. For "le chat noir" with cursorAt 5, debutMot is 1 and finMot is 3, so the
    ''' length is 5 - 3 + 1 + 1 = 4 and the word is "chat".
    ''' </summary>
    Public Sub EchoMotSouris(ByVal cursorAt As Integer)
        speaker.SelectVoice(VariablesGlobales.Voix)
        debutSelection = Editeur.RichTextBox1.SelectionStart
        Dim findFirstRe As Regex = New Regex(".\b{1}")
        Dim findFirstMatch As Match = findFirstRe.Match(Editeur.RichTextBox1.Text.Substring(cursorAt))
        Dim debutMot As Integer = findFirstMatch.Index
        Dim findLastRe As Regex = New Regex("\b.{1}", RegexOptions.RightToLeft)
        Dim findLastMatch As Match = findLastRe.Match(Editeur.RichTextBox1.Text.Substring(0, cursorAt))
        Dim finMot As Integer = findLastMatch.Index
        Dim mot As String
        Try
            Editeur.RichTextBox1.Select(finMot, (cursorAt - finMot + debutMot + 1))
            mot = Editeur.RichTextBox1.Text.Substring(finMot, (cursorAt - finMot + debutMot + 1))
            speaker.Speak(mot)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripButtonPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPause.Click
        speaker.Pause()
    End Sub

    Private Sub ToolStripButtonResume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonResume.Click
        speaker.Resume()
    End Sub

    Private Sub ToolStripButtonHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHorizontal.Click
        ' A width over 60 means the toolbar is laid out horizontally, so the form switches to a
        ' narrow vertical layout, and the reverse.
        If ToolStrip1.Width > 60 Then
            Me.Width = 70
            Me.Height = 433
            ToolStrip1.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Else
            Me.Width = 395
            Me.Height = 96
            ToolStrip1.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
        End If
    End Sub

    Private Sub Son_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ' Hovering gives the form focus so its toolbar reacts without an extra click.
        Me.Focus()
    End Sub

End Class
