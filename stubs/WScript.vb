' Stand-in for the Windows Script Host's WScript.Shell COM object, which Mono cannot create: the Startup folder
' and shortcut files, written as plain "name=value" text (not the binary .lnk format). CreateObject stands in
' for the VB runtime's, which has no COM under Mono: it makes the class of this folder whose ProgId fits.
Option Strict Off
Imports System.IO
Imports System.Runtime.InteropServices

Public Module WScriptStandIns
    Public Function CreateObject(ByVal ProgId As String, Optional ByVal ServerName As String = "") As Object
        For Each t In GetType(WScriptStandIns).Assembly.GetTypes()
            Dim id = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
            If id IsNot Nothing AndAlso String.Equals(id.Value, ProgId, StringComparison.OrdinalIgnoreCase) Then Return Activator.CreateInstance(t)
        Next
        Return Microsoft.VisualBasic.Interaction.CreateObject(ProgId, ServerName)
    End Function
End Module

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
