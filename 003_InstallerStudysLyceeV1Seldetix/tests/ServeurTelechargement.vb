Imports System.Diagnostics
Imports System.IO

''' <summary>
''' The stand-in download server (stubs/DownloadServer) on a free loopback port, serving the
''' archives and .msi files it builds in a temporary folder. 004's and 005's tests link this file.
''' </summary>
Public Class ServeurTelechargement
    Implements IDisposable

    Public ReadOnly Adresse As String
    Public ReadOnly Dossier As String = Path.Combine(Path.GetTempPath(), "studys_serveur_" & Path.GetRandomFileName())
    Private ReadOnly processus As Process

    Public Sub New()
        Dim racine As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(racine, "stubs", "DownloadServer"))
            racine = Path.GetDirectoryName(racine.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim script As String = Path.Combine(racine, "stubs", "DownloadServer", "download_server.py")
        processus = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" --dir ""{1}""", script, Dossier)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Adresse = processus.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        processus.Kill()
        processus.WaitForExit()
        Directory.Delete(Dossier, True)
    End Sub
End Class
