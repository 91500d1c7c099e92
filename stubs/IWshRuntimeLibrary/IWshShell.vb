' Stand-in for the Windows Script Host's IWshRuntimeLibrary (a Windows COM library, not to be had here).
' Only what the installers call: IWshShell_Class.CreateShortcut, IWshShortcut.TargetPath and Save.
' Save writes a plain file at the shortcut's path that names its target, not a Windows .lnk.

Public Class IWshShell_Class

    Public Function CreateShortcut(PathLink As String) As Object
        Return New IWshShortcut(PathLink)
    End Function

End Class

Public Class IWshShortcut

    Private ReadOnly cheminRaccourci As String

    Public Sub New(PathLink As String)
        cheminRaccourci = PathLink
    End Sub

    Public Property TargetPath As String

    Public Sub Save()
        System.IO.File.WriteAllText(cheminRaccourci, TargetPath)
    End Sub

End Class
