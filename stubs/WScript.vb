' Stand-in for the Windows Script Host's WScript.Shell COM object: the Startup folder and shortcut files, written
' as plain "name=value" text (not the binary .lnk format). The VB runtime's CreateObject finds WshShell by its ProgId.
Option Strict Off
Imports System.IO
Imports System.Runtime.InteropServices

Namespace NativeStandIns

    <ProgId("WScript.Shell")>
    Public Class WshShell
        ' "Startup": the user's Startup folder, or where there is none (Linux) the desktop's autostart folder.
        Public Function SpecialFolders(ByVal name As String) As String
            If Not String.Equals(name, "Startup", StringComparison.OrdinalIgnoreCase) Then Return ""
            Dim folder = Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            If folder <> "" Then Return folder
            Dim config = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
            If String.IsNullOrEmpty(config) Then config = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".config")
            Return Path.Combine(config, "autostart")
        End Function

        Public Function CreateShortcut(ByVal pathname As String) As WshShortcut
            Return New WshShortcut With {.FullName = pathname}
        End Function
    End Class

    Public Class WshShortcut
        Public Property FullName As String
        Public Property TargetPath As String
        Public Property HotKey As String
        Public Property Description As String
        Public Property WindowStyle As Integer
        Public Property IconLocation As String
        Public Property WorkingDirectory As String

        Public Sub Save()
            Dim file As String = FullName
            If Path.DirectorySeparatorChar <> "\"c Then file = file.Replace("\"c, Path.DirectorySeparatorChar)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            IO.File.WriteAllLines(file, {"TargetPath=" & TargetPath, "WorkingDirectory=" & WorkingDirectory, "Description=" & Description,
                                         "HotKey=" & HotKey, "WindowStyle=" & WindowStyle, "IconLocation=" & IconLocation})
        End Sub
    End Class
End Namespace
