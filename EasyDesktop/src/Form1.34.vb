' Handles the Page Options items for the current page. Dialog1 is driven through shared fields:
' the title, caption, text and masking flag are set before ShowDialog, and dialogcancelled and
' dialogtext are read after it. Results go to the main section of settings.dat under keys built
' from the page number, such as page4name.
Option Strict Off

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'Page Options only holds the page items below; opening it is all a click does.
    Private Sub ButtonItem134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem134.Click

    End Sub

    'Page Name...
    Private Sub ButtonItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem34.Click
        On Error Resume Next
        ' Disposing first makes ShowDialog below work on a fresh instance.
        Dialog1.Dispose()
        dialogcancelled = 0
        dialogtitle = "Page Name"
        dialogcaption = "Enter a name for page " & Format(currentpage, "#") & ":"
        dialogtext = pagenames(currentpage)
        dialogpassword = 0
        Dialog1.ShowDialog()
        ' A cancelled dialog changes nothing, and an empty name is refused, so the page always
        ' keeps a name.
        If dialogcancelled = 1 Then Exit Sub
        If dialogtext = "" Then
            MsgBox("You must enter a page name.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        pagenames(currentpage) = dialogtext
        ' The name is also shown in the window caption, the page's menu item and its tab tooltip.
        Text = pagenames(currentpage) & " - EasyDesktop 10"
        pagemenuitems()(currentpage).Text = pagenames(currentpage)
        pagetabs()(currentpage).Tooltip = pagenames(currentpage)
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "name", pagenames(currentpage), mainpath & "\settings.dat")
    End Sub

    'Page Password...: an empty entry takes the password off the page
    Private Sub ButtonItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem33.Click
        On Error Resume Next
        Dialog1.Dispose()
        dialogcancelled = 0
        dialogtitle = "Page Password"
        dialogcaption = "Enter a password for page " & Format(currentpage, "#") & " (blank for none):"
        dialogtext = ""
        dialogpassword = 1
        Dialog1.ShowDialog()
        If dialogcancelled = 1 Then Exit Sub
        pagepasswords(currentpage) = dialogtext
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "password", pagepasswords(currentpage), mainpath & "\settings.dat")
    End Sub

    'Default Background Color: the page loses its own colour and follows the default page colour
    Private Sub ButtonItem174_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem174.Click
        On Error Resume Next
        ' Passing Nothing as the value deletes the key, so this page falls back to the default
        ' page colour.
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "color", Nothing, mainpath & "\settings.dat")
        ' That default is the stored defaultpagecolor, or the form's default back colour as BGR
        ' hex when none is set.
        pagescolors(currentpage) = readsetting("defaultpagecolor", ColorTranslator.ToOle(DefaultBackColor).ToString("X6"))
        BackColor = ColorTranslator.FromOle(HexToLong(pagescolors(currentpage)))
        drawmenu()
    End Sub

End Class
