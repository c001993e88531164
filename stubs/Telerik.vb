' Stand-in for Telerik UI for WinForms (RadColorDialogForm, ColorDialogLocalizationProvider, Zip.Extensions.ZipFile): WinForms ColorDialog and System.IO.Compression underneath.
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Namespace Telerik.WinControls.UI
    Public Class ColorDialogLocalizationProvider
        Private Shared current As ColorDialogLocalizationProvider

        Public Shared Property CurrentProvider As ColorDialogLocalizationProvider
            Get
                If current Is Nothing Then current = New ColorDialogLocalizationProvider()
                Return current
            End Get
            Set(value As ColorDialogLocalizationProvider)
                current = value
            End Set
        End Property

        Public Overridable Function GetLocalizedString(id As String) As String
            If id = "ColorDialogCaption" Then Return "Color Dialog"
            Return id
        End Function
    End Class

    Public Class RadColorDialogForm
        Inherits Form

        Public Property SelectedColor As Color = Color.Black

        ' The caption is what the current localization provider gives for "ColorDialogCaption".
        Public Overrides Property Text As String
            Get
                Return ColorDialogLocalizationProvider.CurrentProvider.GetLocalizedString("ColorDialogCaption")
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        ' Shows a WinForms ColorDialog starting at SelectedColor; OK stores the chosen colour.
        Public Shadows Function ShowDialog() As DialogResult
            Using dlg As New ColorDialog()
                dlg.Color = SelectedColor
                dlg.FullOpen = True
                ' Mono draws the dialog as a managed form: give it the caption too.
                Dim host = TryCast(GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(dlg), Form)
                If host IsNot Nothing Then host.Text = Text
                If dlg.ShowDialog() = DialogResult.OK Then
                    SelectedColor = dlg.Color
                    DialogResult = DialogResult.OK
                Else
                    DialogResult = DialogResult.Cancel
                End If
            End Using
            Return DialogResult
        End Function
    End Class
End Namespace

Namespace Telerik.WinControls.Zip
    ''' <summary>
    ''' This enum has only Optimal. Telerik's CompressionLevel has further levels.
    ''' </summary>
    Public Enum CompressionLevel
        Optimal
    End Enum
End Namespace

Namespace Telerik.WinControls.Zip.Extensions
    Public NotInheritable Class ZipFile
        Private Sub New()
        End Sub

        ' Backslash paths (the program builds them) are made native on Unix.
        Private Shared Function NativePath(p As String) As String
            If Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Return Path.GetFullPath(p)
        End Function

        ' Zips the folder's files and subfolders; includeBaseDirectory puts them under the folder's own name.
        Public Shared Sub CreateFromDirectory(sourceDirectoryName As String, destinationArchiveFileName As String,
                                              compressionLevel As Telerik.WinControls.Zip.CompressionLevel,
                                              includeBaseDirectory As Boolean, entryNameEncoding As Encoding)
            Dim src = NativePath(sourceDirectoryName).TrimEnd(Path.DirectorySeparatorChar)
            If Not Directory.Exists(src) Then Throw New DirectoryNotFoundException(sourceDirectoryName)
            Dim prefix = If(includeBaseDirectory, Path.GetFileName(src) & "/", "")
            Using archive = System.IO.Compression.ZipFile.Open(NativePath(destinationArchiveFileName), ZipArchiveMode.Create, entryNameEncoding)
                If includeBaseDirectory Then archive.CreateEntry(prefix)
                For Each entryPath In Directory.GetFileSystemEntries(src, "*", SearchOption.AllDirectories)
                    Dim name = prefix & entryPath.Substring(src.Length + 1).Replace(Path.DirectorySeparatorChar, "/"c)
                    If Directory.Exists(entryPath) Then
                        archive.CreateEntry(name & "/")
                    Else
                        ' The compressionLevel argument is ignored, so every file is stored at
                        ' Optimal. Telerik's ZipFile uses the level it is passed.
                        archive.CreateEntryFromFile(entryPath, name, System.IO.Compression.CompressionLevel.Optimal)
                    End If
                Next
            End Using
        End Sub

        ' Extracts every entry under the folder, overwriting files that are already there.
        Public Shared Sub ExtractToDirectory(sourceArchiveFileName As String, destinationDirectoryName As String, entryNameEncoding As Encoding)
            Dim dest = NativePath(destinationDirectoryName).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Directory.CreateDirectory(dest)
            Using archive = System.IO.Compression.ZipFile.Open(NativePath(sourceArchiveFileName), ZipArchiveMode.Read, entryNameEncoding)
                For Each entry In archive.Entries
                    Dim target = Path.GetFullPath(Path.Combine(dest, entry.FullName.Replace("\"c, "/"c).Replace("/"c, Path.DirectorySeparatorChar)))
                    If entry.FullName.EndsWith("/") OrElse entry.FullName.EndsWith("\") Then
                        Directory.CreateDirectory(target)
                    Else
                        Directory.CreateDirectory(Path.GetDirectoryName(target))
                        entry.ExtractToFile(target, True)
                    End If
                Next
            End Using
        End Sub
    End Class
End Namespace
