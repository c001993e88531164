Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The slot where the last Find began. Find Next stops when it comes round to it again.
    ''' </summary>
    Private searchstart As Integer

    ''' <summary>
    ''' Hands a Windows command to the shell, as ButtonItem127 does. Nothing starts while kiosk is 1.
    ''' </summary>
    Friend Sub runsystem(ByVal filename As String, ByVal arguments As String)
        On Error Resume Next
        If kiosk = 1 Then Exit Sub
        Dim pro As New Process
        With pro
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = arguments
            .StartInfo.FileName = filename
            .Start()
        End With
    End Sub

    'Power: "Power menu" leaves the click to the menu it opens; the other choices of the
    'preference do their action.
    Private Sub ButtonItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem1.Click
        On Error Resume Next
        Select Case readsetting("shutdowns", "Power menu")
            Case "Turn off computer" : ButtonItem21_Click(sender, e)
            Case "Lock computer" : ButtonItem22_Click(sender, e)
            Case "Hibernate" : ButtonItem39_Click(sender, e)
            Case "Sleep" : ButtonItem35_Click(sender, e)
            Case "Log off user" : ButtonItem38_Click(sender, e)
        End Select
    End Sub

    'Shut Down: with the delay preference on, Windows counts down 30 seconds first (shutdown /a stops it).
    Private Sub ButtonItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem21.Click
        runsystem("shutdown.exe", If(readsetting("delay", "no") = "yes", "/s /t 30", "/s /t 0"))
    End Sub

    'Restart
    Private Sub ButtonItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem2.Click
        runsystem("shutdown.exe", If(readsetting("delay", "no") = "yes", "/r /t 30", "/r /t 0"))
    End Sub

    'Sleep
    Private Sub ButtonItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem35.Click
        runsystem("rundll32.exe", "powrprof.dll,SetSuspendState")
    End Sub

    'Hibernate
    Private Sub ButtonItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem39.Click
        runsystem("shutdown.exe", "/h")
    End Sub

    'Lock Computer (also the "Lock computer" hot corner)
    Friend Sub ButtonItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem22.Click
        runsystem("rundll32.exe", "user32.dll,LockWorkStation")
    End Sub

    'Sign Out
    Private Sub ButtonItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem38.Click
        runsystem("shutdown.exe", "/l")
    End Sub

    'Find: Windows Search reaches outside EasyDesktop, so kiosk mode hides it as enablekiosk hides
    'the other such menus.
    Private Sub ButtonItem3_PopupOpen(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.PopupOpenEventArgs) Handles ButtonItem3.PopupOpen
        On Error Resume Next
        ButtonItem36.Visible = (kiosk <> 1)
    End Sub

    'Find Menu Button...: searches every page, starting at the first tile of the current one.
    Private Sub ButtonItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem23.Click
        On Error Resume Next
        Dialog1.Dispose()
        dialogcancelled = 0
        dialogtitle = "Find Menu Button"
        dialogcaption = "Find a menu button whose title contains:"
        dialogtext = lastsearchtext
        dialogpassword = 0
        Dialog1.ShowDialog()
        If dialogcancelled = 1 Or dialogtext = "" Then Exit Sub
        lastsearchtext = dialogtext
        searchstart = (currentpage - 1) * 72 + 1
        lastsearcheditem = searchstart - 1
        If findtile(searchstart, 1296) = False Then MsgBox("No menu button contains """ & lastsearchtext & """.", MsgBoxStyle.Information, "EasyDesktop")
    End Sub

    'Find Next: goes on after the last match, up to the tile where the Find began.
    Private Sub ButtonItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem24.Click
        On Error Resume Next
        If lastsearchtext = "" Then
            ButtonItem23_Click(sender, e)
            Exit Sub
        End If
        If findtile(lastsearcheditem + 1, (searchstart - lastsearcheditem - 1 + 1296) Mod 1296) = False Then MsgBox("No more menu buttons contain """ & lastsearchtext & """.", MsgBoxStyle.Information, "EasyDesktop")
    End Sub

    ''' <summary>
    ''' Looks through count slots from slot first on (slot 1 follows 1296) for a shown tile whose
    ''' title contains lastsearchtext; shows that tile's page through its page handler and gives
    ''' the tile its pressed look. False when there is none.
    ''' </summary>
    Private Function findtile(ByVal first As Integer, ByVal count As Integer) As Boolean
        Dim slot As Integer
        For i As Integer = 0 To count - 1
            slot = (first + i - 1) Mod 1296 + 1
            If menuhide(slot) <> "yes" And InStr(menutitle(slot), lastsearchtext, CompareMethod.Text) > 0 Then
                lastsearcheditem = slot
                pagetabs()((slot - 1) \ 72 + 1).RaiseClick()
                ' A refused page password leaves the page as it was: nothing to mark there.
                If currentpage = (slot - 1) \ 72 + 1 Then buttondown((slot - 1) Mod 72 + 1)
                Return True
            End If
        Next
        Return False
    End Function

    'Windows Search...
    Private Sub ButtonItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem36.Click
        runsystem("search-ms:", "")
    End Sub

    'Mail: the "Web mail address" preference, else the default mail program.
    Private Sub ButtonItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem16.Click
        Dim address As String = readsetting("mailover", "")
        runsystem(If(address = "", "mailto:", address), "")
    End Sub

    'Web: the "Web button override" preference, else the default browser's home page (MSN, as
    'Windows sets it).
    Private Sub ButtonItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem15.Click
        Dim address As String = readsetting("webover", "")
        runsystem(If(address = "", "https://www.msn.com", address), "")
    End Sub

End Class
