''' <summary>
''' The add-in that Word's add-in runtime creates: it calls ThisAddIn_Startup when Word starts and
''' ThisAddIn_Shutdown when Word closes.
''' </summary>
Public Class ThisAddIn

    ' The saved colours, one ARGB value a line: Syllabe1, Syllabe2, Muettes.
    Private ReadOnly fichierPreferences As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WordSyllabes", "Preferences.txt")

    Public Sub ThisAddIn_Startup()
        Globals.ThisAddIn = Me
        If IO.File.Exists(fichierPreferences) Then
            Dim couleurs = IO.File.ReadAllLines(fichierPreferences)
            VariablesGlobales.Syllabe1Defaut = Color.FromArgb(CInt(couleurs(0)))
            VariablesGlobales.Syllabe2Defaut = Color.FromArgb(CInt(couleurs(1)))
            VariablesGlobales.MuettesDefaut = Color.FromArgb(CInt(couleurs(2)))
        Else
            parametreParDefaut()
        End If
    End Sub

    Public Sub ThisAddIn_Shutdown()
        ' Nothing to keep: OK in PreferenceS has already saved the colours.
    End Sub

    Public Sub sauvegarderPreferences()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(fichierPreferences))
        IO.File.WriteAllLines(fichierPreferences, {CStr(VariablesGlobales.Syllabe1Defaut.ToArgb()),
                                                   CStr(VariablesGlobales.Syllabe2Defaut.ToArgb()),
                                                   CStr(VariablesGlobales.MuettesDefaut.ToArgb())})
    End Sub

    ''' <summary>
    ''' The defaults, as TortaTro's Preference dialog shows them; nothing is saved.
    ''' </summary>
    Public Sub parametreParDefaut()
        VariablesGlobales.Syllabe1Defaut = Color.Blue
        VariablesGlobales.Syllabe2Defaut = Color.Red
        VariablesGlobales.MuettesDefaut = Color.LightGray
    End Sub
End Class
