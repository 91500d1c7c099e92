Imports System.Text.RegularExpressions
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread, as the program does: its My.Forms default instances
''' belong to the thread that creates them. Exceptions raised by event handlers are collected.
''' </summary>
Friend Module Ui

    Private hote As Control
    Friend ReadOnly Erreurs As New List(Of Exception)

    Friend ReadOnly Property Formes As Global.ConjugaisonsCollegeV2.My.MyProject.MyForms
        Get
            Return Global.ConjugaisonsCollegeV2.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread, then closes every form it opened.</summary>
    Friend Sub Run(ByVal action As Action)
        If hote Is Nothing Then
            Dim pret As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                    AddHandler Application.ThreadException, Sub(s, e) Erreurs.Add(e.Exception)
                                    hote = New Control()
                                    hote.CreateControl() ' Invoke needs its handle.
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
                                              action()
                                              Attendre()
                                              If Erreurs.Count > 0 Then erreur = Erreurs(0)
                                          Catch ex As Exception
                                              erreur = ex
                                          End Try
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              f.Close()
                                          Next
                                          Attendre()
                                      End Sub))
        If erreur IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erreur).Throw()
    End Sub

    ''' <summary>Lets the window manager and the forms' own events (Activated) run.</summary>
    Friend Sub Attendre()
        Dim fin As Date = Now.AddMilliseconds(150)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < fin
    End Sub

    ''' <summary>The open form of that name, or Nothing.</summary>
    Friend Function Ouverte(ByVal nom As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = nom)
    End Function

    ''' <summary>
    ''' Brings a form to the front as a click on it would, and lets its Activated run. The window
    ''' manager here refuses Activate from a program, but activates a window shown again.
    ''' </summary>
    Friend Sub Activer(ByVal f As Form)
        f.Hide()
        f.Show()
        Attendre()
    End Sub

    ''' <summary>The conjugation box's text with every run of spaces and tabs made one space.</summary>
    Friend Function Texte(ByVal boite As Control) As String
        Return Regex.Replace(boite.Text, "[ \t]+", " ")
    End Function

End Module
