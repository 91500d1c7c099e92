' Stand-in for Microsoft Word and its add-in runtime, which can't be had here: it loads the
' WordSyllabes add-in, runs its start-up, shows its preferences dialog modally, then shuts it down.
Module WordHost
    Sub Main()
        Dim complement As New WordSyllabes.ThisAddIn()
        complement.ThisAddIn_Startup()
        Dim preferences As New WordSyllabes.PreferenceS()
        preferences.ShowDialog()
        complement.ThisAddIn_Shutdown()
    End Sub
End Module
