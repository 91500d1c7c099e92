Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the editor's forms on one UI thread, as the program does (its My.Forms default instances
''' belong to the thread that creates them), in a working folder of its own that holds the shipped
''' MotsOutils.txt. Modal dialogs opened by the code under test are answered by Repondre.
''' </summary>
Friend Module Ui

    Private hote As Control
    Private ReadOnly Erreurs As New List(Of Exception)

    Friend ReadOnly Property Formes As Global.TortaTro.My.MyProject.MyForms
        Get
            Return Global.TortaTro.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread with the editor open, then closes every form.</summary>
    Friend Sub Run(ByVal action As Action)
        If hote Is Nothing Then
            Dim dossier = IO.Path.Combine(IO.Path.GetTempPath(), "TortaTro.Tests." & Process.GetCurrentProcess().Id)
            IO.Directory.CreateDirectory(dossier)
            IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MotsOutils.txt"), IO.Path.Combine(dossier, "MotsOutils.txt"), True)
            Environment.CurrentDirectory = dossier
            Dim pret As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                    AddHandler Application.ThreadException, Sub(s, e) Erreurs.Add(e.Exception)
                                    hote = New Control()
                                    Dim h = hote.Handle
                                    pret.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            pret.WaitOne()
        End If
        Dim erreur As Exception = Nothing
        hote.Invoke(New MethodInvoker(Sub()
                                          Erreurs.Clear()
                                          Try
                                              IO.File.Delete("Preferences.txt")
                                              Formes.Editeur.Show()
                                              Attendre()
                                              action()
                                              Attendre()
                                              If Erreurs.Count > 0 Then erreur = Erreurs(0)
                                          Catch ex As Exception
                                              erreur = ex
                                          End Try
                                          Formes.Editeur.RichTextBox1.Modified = False
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              f.Close()
                                          Next
                                          Attendre()
                                      End Sub))
        If erreur IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erreur).Throw()
    End Sub

    Friend Sub Attendre(Optional ByVal millisecondes As Integer = 200)
        Dim fin As Date = Now.AddMilliseconds(millisecondes)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < fin
    End Sub

    ''' <summary>
    ''' Answers the next form of type T that opens (a modal dialog) with the given action, run from
    ''' a timer inside the dialog's own message loop.
    ''' </summary>
    Friend Sub Repondre(Of T As Form)(ByVal reponse As Action(Of T), Optional ByVal type As String = Nothing)
        Dim minuterie As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler minuterie.Tick, Sub()
                                       Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (type Is Nothing OrElse x.GetType().Name = type))
                                       If f IsNot Nothing Then
                                           minuterie.Stop()
                                           reponse(f)
                                       End If
                                   End Sub
        minuterie.Start()
    End Sub

    ''' <summary>Answers the next file dialog with this path, as if typed and confirmed.</summary>
    Friend Sub RepondreFichier(ByVal chemin As String)
        Repondre(Of Form)(Sub(f)
                              Dim champ = Descendants(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                              champ.Text = chemin
                              CType(f.AcceptButton, Button).PerformClick()
                          End Sub, "DialogForm")
    End Sub

    ''' <summary>Closes the next message box.</summary>
    Friend Sub FermerMessage()
        Repondre(Of Form)(Sub(f) f.Close(), "MessageBoxForm")
    End Sub

    Private Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ''' <summary>
    ''' The colour of the character at this position in the editor, read from its RTF: Mono's
    ''' SelectionColor answers with the previous run's colour at the edge of a run.
    ''' </summary>
    Friend Function Couleur(ByVal position As Integer) As Color
        Dim rtf = Formes.Editeur.RichTextBox1.Rtf
        Dim table = Regex.Matches(Regex.Match(rtf, "\\colortbl([^}]*)").Groups(1).Value, "\\red(\d+)\\green(\d+)\\blue(\d+)").Cast(Of Match)().Select(Function(c) Color.FromArgb(CInt(c.Groups(1).Value), CInt(c.Groups(2).Value), CInt(c.Groups(3).Value))).ToList()
        Dim courante = Color.Black, n = 0
        For Each t As Match In Regex.Matches(rtf.Substring(rtf.IndexOf("\pard")), "\\cf(\d+) ?|(\\'..|\\[\\{}]|\\(tab|par)\b ?|[^\\{}\r\n])|\\[a-z]+-?\d* ?|.", RegexOptions.Singleline)
            If t.Groups(1).Success Then courante = table(CInt(t.Groups(1).Value))
            If t.Groups(2).Success Then
                If n = position Then Return courante
                n += 1
            End If
        Next
        Return Color.Empty
    End Function

    ''' <summary>Puts this text in the editor, in black.</summary>
    Friend Sub Texte(ByVal contenu As String)
        With Formes.Editeur.RichTextBox1
            .Text = contenu
            .SelectAll()
            .SelectionColor = Color.Black
            .Select(0, 0)
        End With
    End Sub

End Module
