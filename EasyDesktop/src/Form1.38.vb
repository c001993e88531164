' Resolves each Explore item's folder at click time, from an Environment special folder, an
' environment variable, the profile path or a fixed shell class id. It passes that as runsystem's
' file name with empty arguments, and shell execution of a folder path opens it in a File Explorer
' window. Nothing is cached, so a folder that moves between clicks is still found. The 26 drive
' items share one handler that turns the clicked item's name into a drive letter.
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ' The Explore menu's folders go to the shell through runsystem (Form1.36.vb), which opens
    ' nothing in kiosk mode, as ButtonItem121 does.

    ' This PC, Recycle Bin and Network have no folder path: the shell opens them by class id.
    Private Sub ButtonItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem64.Click
        ' The shell::: prefix lets the class id itself be the file name, so no explorer.exe
        ' argument is needed, unlike the Run item on the Panel menu.
        runsystem("shell:::{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "")
    End Sub

    Private Sub ButtonItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem67.Click
        runsystem("shell:::{645FF040-5081-101B-9F08-00AA002F954E}", "")
    End Sub

    Private Sub ButtonItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem65.Click
        runsystem("shell:::{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}", "")
    End Sub

    ' The All Users start menu, as ButtonItem121 opens the current user's.
    Private Sub ButtonItem97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem97.Click
        Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu)
        ' The Programs subfolder is opened when it exists; otherwise the start menu folder itself
        ' is opened.
        If System.IO.Directory.Exists(path & "\Programs") Then path = path & "\Programs"
        runsystem(path, "")
    End Sub

    Private Sub ButtonItem129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem129.Click
        ' .NET's SpecialFolder has no Downloads member, so the path is always the profile folder
        ' plus \Downloads.
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Downloads", "")
    End Sub

    Private Sub ButtonItem70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem70.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "")
    End Sub

    Private Sub ButtonItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem63.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "")
    End Sub

    Private Sub ButtonItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem28.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "")
    End Sub

    Private Sub ButtonItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem62.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures), "")
    End Sub

    Private Sub ButtonItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem66.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), "")
    End Sub

    Private Sub ButtonItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem27.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.MyVideos), "")
    End Sub

    Private Sub ButtonItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem69.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "")
    End Sub

    Private Sub ButtonItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem68.Click
        ' If TEMP is not set, GetEnvironmentVariable returns Nothing, Process.Start then fails for
        ' lack of a file name, and runsystem ignores the error, so nothing opens.
        runsystem(System.Environment.GetEnvironmentVariable("TEMP"), "")
    End Sub

    Private Sub ButtonItem170_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem170.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "")
    End Sub

    Private Sub ButtonItem171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem171.Click
        runsystem(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "")
    End Sub

    ''' <summary>
    ''' The drive items: ButtonItem71 is drive A and ButtonItem96 drive Z, as ButtonItem14_PopupOpen
    ''' names them.
    ''' </summary>
    Private Sub ButtonItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem71.Click, ButtonItem72.Click, ButtonItem73.Click, ButtonItem74.Click, ButtonItem75.Click, ButtonItem76.Click, ButtonItem77.Click, ButtonItem78.Click, ButtonItem79.Click, ButtonItem80.Click, ButtonItem81.Click, ButtonItem82.Click, ButtonItem83.Click, ButtonItem84.Click, ButtonItem85.Click, ButtonItem86.Click, ButtonItem87.Click, ButtonItem88.Click, ButtonItem89.Click, ButtonItem90.Click, ButtonItem91.Click, ButtonItem92.Click, ButtonItem93.Click, ButtonItem94.Click, ButtonItem95.Click, ButtonItem96.Click
        ' Mid from character 11 drops the ten letters of ButtonItem, leaving the item number, and
        ' subtracting 71 makes ButtonItem71 offset 0. For ButtonItem73: 73 - 71 = 2, Asc("A") + 2
        ' = 67, Chr gives C, and runsystem opens C:\. The mapping holds only while the items keep
        ' the consecutive numbers 71 to 96.
        runsystem(Chr(Asc("A") + Val(Mid(sender.Name, 11)) - 71) & ":\", "")
    End Sub
End Class
