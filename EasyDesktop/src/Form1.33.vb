' Handles the tile menu items that change one tile of the current page: Edit Button, Text Color,
' Hide, the two icons and Cancel. Each editing handler turns editwhichbutton, the tile's number on
' the page, into the global slot currentitem. It then writes the change into that tile's section
' of the page's .dat file, updates the matching in-memory array, rewrites that array's whole cache
' file through file number 1, and calls drawmenu. readtile supplies the Edit Button handler with
' the stored fields, or a default when a key is absent.
Option Strict Off

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads one field of the tile being edited from the current page's file.
    ''' </summary>
    Private Function readtile(ByVal key As String, ByVal defaultvalue As String) As String
        ' GetPrivateProfileString copies at most 1023 characters plus a terminator into this
        ' buffer and returns how many it copied, so Left keeps the value and drops the leftover
        ' spaces; a missing key yields defaultvalue.
        Dim returnstring As String = Space(1024)
        Dim length As Integer = GetPrivateProfileString(Format(editwhichbutton, "#"), key, defaultvalue, returnstring, 1024, mainpath & "\page" & currentpage & ".dat")
        Return Strings.Left(returnstring, length)
    End Function

    ''' <summary>
    ''' Edit Button...: shows the tile's fields in the Edit Button window. OK writes them to the
    ''' page file and the title, description, start-up and centre caches, then redraws.
    ''' </summary>
    Private Sub EditButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditButtonToolStripMenuItem.Click
        On Error Resume Next
        Dim file As String = mainpath & "\page" & currentpage & ".dat"
        Dim section As String = Format(editwhichbutton, "#")
        ' Tiles are numbered 1 to 72 on each page, so the slot used by the arrays is the tile plus
        ' 72 for each earlier page: tile 5 on page 3 is 5 + 144 = 149.
        currentitem = editwhichbutton + (currentpage - 1) * 72
        ' Yes/no keys become Booleans by comparing with "yes", so a missing key, or any other
        ' text, reads as False.
        Dim p As New ButtonProperties With {.title = readtile("title", ""), .description = readtile("description", ""),
            .commandline = readtile("commandline", ""), .switches = readtile("switches", ""), .defaultdir = readtile("defaultdir", ""),
            .admin = readtile("admin", "no") = "yes", .launchatstartup = readtile("launchatstartup", "no") = "yes",
            .password = readtile("password", ""), .prompt = readtile("prompt", ""), .macro = readtile("macro", ""),
            .center = readtile("center", "no") = "yes"}
        ' If the stored text names no RunStyle member, Enum.Parse throws and On Error Resume Next
        ' skips this line, leaving runstyle as it was; the member name is written back below with
        ' ToString, so a value saved here parses on the next read.
        p.runstyle = [Enum].Parse(GetType(RunStyle), readtile("runstyle", "normal"))
        Using editor As New EditButton(p)
            ' Any result other than OK leaves the page file and caches untouched; leaving through
            ' Exit Sub inside Using still disposes the editor.
            If editor.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        End Using
        ' The page file holds every field, under the same keys and yes/no wording that readtile
        ' reads above, so the next edit starts from these values.
        WritePrivateProfileString(section, "title", p.title, file)
        WritePrivateProfileString(section, "description", p.description, file)
        WritePrivateProfileString(section, "commandline", p.commandline, file)
        WritePrivateProfileString(section, "switches", p.switches, file)
        WritePrivateProfileString(section, "defaultdir", p.defaultdir, file)
        WritePrivateProfileString(section, "runstyle", p.runstyle.ToString(), file)
        WritePrivateProfileString(section, "admin", If(p.admin, "yes", "no"), file)
        WritePrivateProfileString(section, "launchatstartup", If(p.launchatstartup, "yes", "no"), file)
        WritePrivateProfileString(section, "password", p.password, file)
        WritePrivateProfileString(section, "prompt", p.prompt, file)
        WritePrivateProfileString(section, "macro", p.macro, file)
        WritePrivateProfileString(section, "center", If(p.center, "yes", "no"), file)
        ' Only these four fields have in-memory arrays to mirror; the others live only in the page
        ' file.
        menutitle(currentitem) = p.title
        descriptions(currentitem) = p.description
        startups(currentitem) = If(p.launchatstartup, "yes", "no")
        menucenter(currentitem) = If(p.center, "yes", "no")
        ' Each array is written whole, in binary, to its own cache file; file number 1 is closed
        ' before it is reopened for the next file, since one number can hold only one open file at
        ' a time.
        FileOpen(1, mainpath & "\title.dat", OpenMode.Binary)
        FilePut(1, menutitle)
        FileClose(1)
        FileOpen(1, mainpath & "\desc.dat", OpenMode.Binary)
        FilePut(1, descriptions)
        FileClose(1)
        FileOpen(1, mainpath & "\startups.dat", OpenMode.Binary)
        FilePut(1, startups)
        FileClose(1)
        FileOpen(1, mainpath & "\center.dat", OpenMode.Binary)
        FilePut(1, menucenter)
        FileClose(1)
        drawmenu()
    End Sub

    ''' <summary>
    ''' Text Color...: does for the text colour what Button Color... does for the back colour.
    ''' </summary>
    Private Sub TextColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TextColorToolStripMenuItem.Click
        On Error Resume Next
        currentitem = editwhichbutton + (currentpage - 1) * 72
        ' HexToLong turns the stored hex back into the OLE colour value that the dialog starts
        ' from.
        color2.SelectedColor = Drawing.ColorTranslator.FromOle(HexToLong(menutextcolor(currentitem)))
        If color2.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        ' OLE colours are BGR, and X6 pads to six digits: pure red is OLE 0x0000FF and is stored
        ' as "0000FF".
        menutextcolor(currentitem) = Drawing.ColorTranslator.ToOle(color2.SelectedColor).ToString("X6")
        FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
        FilePut(1, menutextcolor)
        FileClose(1)
        ' The colour goes both to the tcolor.dat cache and to the tile's textcolor key in the page
        ' file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "textcolor", menutextcolor(currentitem), mainpath & "\page" & currentpage & ".dat")
        drawmenu()
    End Sub

    ''' <summary>
    ''' Hide Button / Show Button: toggles the tile's hidden flag.
    ''' </summary>
    Private Sub HideButtonItem_Click(sender As Object, e As EventArgs) Handles HideButtonItem.Click
        On Error Resume Next
        currentitem = editwhichbutton + (currentpage - 1) * 72
        ' Anything other than "yes", an empty entry included, becomes "yes", so a tile with no
        ' flag set is hidden on the first click.
        If menuhide(currentitem) = "yes" Then menuhide(currentitem) = "no" Else menuhide(currentitem) = "yes"
        FileOpen(1, mainpath & "\hide.dat", OpenMode.Binary)
        FilePut(1, menuhide)
        FileClose(1)
        WritePrivateProfileString(Format(editwhichbutton, "#"), "hidden", menuhide(currentitem), mainpath & "\page" & currentpage & ".dat")
        drawmenu()
    End Sub

    ''' <summary>
    ''' Sets the icon of the tile being edited to "21", the sprocket, or "22", the alert sign.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem20.Click, ToolStripMenuItem21.Click
        On Error GoTo SaveFailed
        currentitem = editwhichbutton + (currentpage - 1) * 72
        icons(currentitem) = If(sender Is ToolStripMenuItem20, "21", "22")
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", icons(currentitem), mainpath & "\page" & currentpage & ".dat")
        drawmenu()
        Exit Sub
SaveFailed:
        ' An error between FileOpen and FileClose would leave file number 1 open, and every later
        ' FileOpen(1, ...) would then fail; closing it here frees the number before the message is
        ' shown.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' The two Cancel items of the tile menu only close it.
    ''' </summary>
    Private Sub CancelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click, CancelToolStripMenuItem.Click
        ContextMenuStrip1.Close()
    End Sub
End Class
