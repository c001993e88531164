' Handles three toolbar commands that act on the page chosen by currentpage, one of 18 menu pages
' of 72 slots each. Clearing a page and resetting its colours both map currentpage to a range of
' global slot numbers. They then change the module-level arrays for that range, rewrite the
' matching .dat files under mainpath in full, and call drawmenu to repaint. Page names and page
' colours are kept as keys in section main of settings.dat, and reset slot colours also go to the
' page's own pageN.dat file. Every handler runs under On Error Resume Next, so a failing statement
' is skipped and the steps after it still run.
Option Strict On

Imports Telerik.WinControls.UI

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents fields for the DotNetBar buttons whose Tooltip the page-clear handler sets to the
    ''' names of pages 1 to 9, with ButtonItem4 for page 1 through ButtonItem12 for page 9. Pages 10
    ''' to 18 use ButtonPage10 to ButtonPage18 instead.
    ''' </summary>
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' Clears every slot on the current page after a Yes/No confirmation and resets the page's name
    ''' to its default. It saves the name to settings.dat and each slot array to its .dat file, then
    ''' repaints with drawmenu and warns if a file write raised an error.
    ''' </summary>
    Private Sub ButtonItem111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem111.Click
        ' Errors do not stop the handler: each failing statement is skipped and Err keeps the
        ' error number, which the save check near the end relies on.
        On Error Resume Next

        Dim msg As String, style As MsgBoxStyle, response As Integer
        msg = "All the menu buttons on this page will be cleared." & vbCr & vbCr & "Are you sure?"   ' Define message.
        style = vbYesNo Or vbQuestion    ' Define buttons.

        ' Display message.
        response = MsgBox(msg, style, "EasyDesktop")

        ' A Yes/No box can only return No or Yes, so the empty branch cancels and the Else branch
        ' does all the work.
        If response = vbNo Then    ' User chose No.

        Else    ' User chose Yes.

            ' The wait cursor stays until the Cursors.Default reset after drawmenu.
            Cursor = Cursors.WaitCursor
            Dim min, max As Integer
            ' Each page owns 72 consecutive slots, so min = (currentpage - 1) * 72 + 1 and max =
            ' currentpage * 72. For page 3 that gives 145 to 216, and page 18 ends at slot 1296.
            If currentpage = 1 Then
                min = 1
                max = 72
            End If
            If currentpage = 2 Then
                min = 73
                max = 144
            End If
            If currentpage = 3 Then
                min = 145
                max = 216
            End If
            If currentpage = 4 Then
                min = 217
                max = 288
            End If
            If currentpage = 5 Then
                min = 289
                max = 360
            End If
            If currentpage = 6 Then
                min = 361
                max = 432
            End If
            If currentpage = 7 Then
                min = 433
                max = 504
            End If
            If currentpage = 8 Then
                min = 505
                max = 576
            End If
            If currentpage = 9 Then
                min = 577
                max = 648
            End If
            If currentpage = 10 Then
                min = 649
                max = 720
            End If
            If currentpage = 11 Then
                min = 721
                max = 792
            End If
            If currentpage = 12 Then
                min = 793
                max = 864
            End If
            If currentpage = 13 Then
                min = 865
                max = 936
            End If
            If currentpage = 14 Then
                min = 937
                max = 1008
            End If
            If currentpage = 15 Then
                min = 1009
                max = 1080
            End If
            If currentpage = 16 Then
                min = 1081
                max = 1152
            End If
            If currentpage = 17 Then
                min = 1153
                max = 1224
            End If
            If currentpage = 18 Then
                min = 1225
                max = 1296
            End If
            ' clearitem runs once per slot index in the range, so slots of other pages are left as
            ' they are in memory, although the whole arrays are written back below.
            For X As Integer = min To max
                clearitem(X)

            Next

            ' Format with "#" gives the page number with no padding, so page 3 is renamed "Menu
            ' Page 3" and the form caption becomes "Menu Page 3 - EasyDesktop 10".
            pagenames(currentpage) = "Menu Page " & Format(currentpage, "#")
            Text = pagenames(currentpage) & " - EasyDesktop 10"

            ' The default name goes to the page's menu entry and tab tooltip and is stored under
            ' key pageNname in section main of settings.dat. Pages 1 to 9 use ButtonItem101 to 109
            ' and ButtonItem4 to 12, while pages 10 to 18 use the ButtonMenu and ButtonPage
            ' controls that carry the page number.
            If currentpage = 1 Then
                ButtonItem101.Text = pagenames(currentpage)
                ButtonItem4.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page1name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 2 Then
                ButtonItem102.Text = pagenames(currentpage)
                ButtonItem5.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page2name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 3 Then
                ButtonItem103.Text = pagenames(currentpage)
                ButtonItem6.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page3name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 4 Then
                ButtonItem104.Text = pagenames(currentpage)
                ButtonItem7.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page4name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 5 Then
                ButtonItem105.Text = pagenames(currentpage)
                ButtonItem8.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page5name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 6 Then
                ButtonItem106.Text = pagenames(currentpage)
                ButtonItem9.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page6name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 7 Then
                ButtonItem107.Text = pagenames(currentpage)
                ButtonItem10.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page7name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 8 Then
                ButtonItem108.Text = pagenames(currentpage)
                ButtonItem11.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page8name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 9 Then
                ButtonItem109.Text = pagenames(currentpage)
                ButtonItem12.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page9name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 10 Then
                ButtonMenu10.Text = pagenames(currentpage)
                ButtonPage10.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page10name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 11 Then
                ButtonMenu11.Text = pagenames(currentpage)
                ButtonPage11.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page11name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 12 Then
                ButtonMenu12.Text = pagenames(currentpage)
                ButtonPage12.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page12name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 13 Then
                ButtonMenu13.Text = pagenames(currentpage)
                ButtonPage13.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page13name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 14 Then
                ButtonMenu14.Text = pagenames(currentpage)
                ButtonPage14.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page14name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 15 Then
                ButtonMenu15.Text = pagenames(currentpage)
                ButtonPage15.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page15name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 16 Then
                ButtonMenu16.Text = pagenames(currentpage)
                ButtonPage16.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page16name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 17 Then
                ButtonMenu17.Text = pagenames(currentpage)
                ButtonPage17.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page17name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            If currentpage = 18 Then
                ButtonMenu18.Text = pagenames(currentpage)
                ButtonPage18.Tooltip = pagenames(currentpage)
                WritePrivateProfileString("main", "page18name", pagenames(currentpage), mainpath & "\settings.dat")
            End If
            ' Clearing here means Err.Number below reflects only errors raised from this point on,
            ' that is by the file writes, and not by the clearing or renaming steps above.
            Err.Clear()
            ' Each array is written whole in binary mode to its own file through file number 1, so
            ' each file has to be closed before the next FileOpen reuses that number.
            FileOpen(1, mainpath & "\title.dat", OpenMode.Binary)
            FilePut(1, menutitle)
            FileClose(1)
            FileOpen(1, mainpath & "\startups.dat", OpenMode.Binary)
            FilePut(1, startups)
            FileClose(1)
            FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
            FilePut(1, icons)
            FileClose(1)
            FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
            FilePut(1, menubackcolor)
            FileClose(1)
            FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
            FilePut(1, menutextcolor)
            FileClose(1)
            FileOpen(1, mainpath & "\center.dat", OpenMode.Binary)
            FilePut(1, menucenter)
            FileClose(1)
            FileOpen(1, mainpath & "\desc.dat", OpenMode.Binary)
            FilePut(1, descriptions)
            FileClose(1)
            FileOpen(1, mainpath & "\hide.dat", OpenMode.Binary)
            FilePut(1, menuhide)
            FileClose(1)
            ' Captured before drawmenu, so an error while repainting cannot count as a failed
            ' save.
            Dim saveFailed As Boolean = Err.Number <> 0
            drawmenu()
            Cursor = Cursors.Default
            ' The warning comes after the cursor is restored, so the box is not shown under a wait
            ' cursor.
            If saveFailed Then MsgBox("The menu page could not be saved.", vbExclamation, "EasyDesktop")
        End If
    End Sub

    ''' <summary>
    ''' Resets the text and background colours of every slot on the current page to the defaults in
    ''' settings.dat. It writes them to the page's own pageN.dat file and to the in-memory colour
    ''' arrays, then saves color.dat and tcolor.dat and repaints.
    ''' </summary>
    Private Sub ButtonItem110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem110.Click
        On Error Resume Next

        Dim msg As String, style As MsgBoxStyle, response As Integer
        msg = "All the menu buttons on this page will be set to default colors." & vbCr & vbCr & "Are you sure?"   ' Define message.
        style = vbYesNo Or vbQuestion    ' Define buttons.

        ' Display message.
        response = MsgBox(msg, style, "EasyDesktop")

        If response = vbNo Then    ' User chose No.

        Else    ' User chose Yes.

            Cursor = Cursors.WaitCursor
            Dim min, max As Integer
            ' Uses the same 72-slot range per page as the clear handler, so page 2 covers global
            ' slots 73 to 144.
            If currentpage = 1 Then
                min = 1
                max = 72
            End If
            If currentpage = 2 Then
                min = 73
                max = 144
            End If
            If currentpage = 3 Then
                min = 145
                max = 216
            End If
            If currentpage = 4 Then
                min = 217
                max = 288
            End If
            If currentpage = 5 Then
                min = 289
                max = 360
            End If
            If currentpage = 6 Then
                min = 361
                max = 432
            End If
            If currentpage = 7 Then
                min = 433
                max = 504
            End If
            If currentpage = 8 Then
                min = 505
                max = 576
            End If
            If currentpage = 9 Then
                min = 577
                max = 648
            End If
            If currentpage = 10 Then
                min = 649
                max = 720
            End If
            If currentpage = 11 Then
                min = 721
                max = 792
            End If
            If currentpage = 12 Then
                min = 793
                max = 864
            End If
            If currentpage = 13 Then
                min = 865
                max = 936
            End If
            If currentpage = 14 Then
                min = 937
                max = 1008
            End If
            If currentpage = 15 Then
                min = 1009
                max = 1080
            End If
            If currentpage = 16 Then
                min = 1081
                max = 1152
            End If
            If currentpage = 17 Then
                min = 1153
                max = 1224
            End If
            If currentpage = 18 Then
                min = 1225
                max = 1296
            End If
            Dim file As String
            ' Each page also has its own settings file, page1.dat to page18.dat, under mainpath.
            If currentpage = 1 Then
                file = mainpath & "\page1.dat"
            End If
            If currentpage = 2 Then
                file = mainpath & "\page2.dat"
            End If
            If currentpage = 3 Then
                file = mainpath & "\page3.dat"
            End If
            If currentpage = 4 Then
                file = mainpath & "\page4.dat"
            End If
            If currentpage = 5 Then
                file = mainpath & "\page5.dat"
            End If
            If currentpage = 6 Then
                file = mainpath & "\page6.dat"
            End If
            If currentpage = 7 Then
                file = mainpath & "\page7.dat"
            End If
            If currentpage = 8 Then
                file = mainpath & "\page8.dat"
            End If
            If currentpage = 9 Then
                file = mainpath & "\page9.dat"
            End If
            If currentpage = 10 Then
                file = mainpath & "\page10.dat"
            End If
            If currentpage = 11 Then
                file = mainpath & "\page11.dat"
            End If
            If currentpage = 12 Then
                file = mainpath & "\page12.dat"
            End If
            If currentpage = 13 Then
                file = mainpath & "\page13.dat"
            End If
            If currentpage = 14 Then
                file = mainpath & "\page14.dat"
            End If
            If currentpage = 15 Then
                file = mainpath & "\page15.dat"
            End If
            If currentpage = 16 Then
                file = mainpath & "\page16.dat"
            End If
            If currentpage = 17 Then
                file = mainpath & "\page17.dat"
            End If
            If currentpage = 18 Then
                file = mainpath & "\page18.dat"
            End If
            Dim tcolor, backcolor As String
            Dim howmany As Object
            ' GetPrivateProfileString fills the 1024-space buffer and returns the number of
            ' characters copied, so Left keeps just the value and drops the trailing spaces. A
            ' missing defaulttext or defaultback key yields "0".
            Dim howmanys = Space(1024)
            howmany = GetPrivateProfileString("main", "defaulttext", "0", howmanys, 1024, mainpath & "\settings.dat")
            tcolor = Strings.Left(howmanys, CInt(howmany))
            howmanys = Space(1024)
            howmany = GetPrivateProfileString("main", "defaultback", "0", howmanys, 1024, mainpath & "\settings.dat")
            backcolor = Strings.Left(howmanys, CInt(howmany))

            ' Sections in pageN.dat are numbered 1 to 72 by position within the page, not by
            ' global slot, so for page 2 section "1" holds slot 73. Each section gets textcolor
            ' and backcolor keys.
            For X As Integer = 1 To 72
                WritePrivateProfileString(Format(X, "#"), "textcolor", tcolor, file)
                WritePrivateProfileString(Format(X, "#"), "backcolor", backcolor, file)
            Next
            ' The in-memory arrays use global slot numbers, so this loop runs from min to max
            ' rather than 1 to 72.
            For X As Integer = min To max
                menubackcolor(X) = backcolor
                menutextcolor(X) = tcolor

            Next

            ' Only the two colour arrays changed, so only color.dat and tcolor.dat are rewritten,
            ' each as the full array for all pages. A failed write is skipped without any message.
            FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
            FilePut(1, menubackcolor)
            FileClose(1)
            FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
            FilePut(1, menutextcolor)
            FileClose(1)
            ' drawmenu runs only after the arrays hold the new colours, so the repaint shows them.
            drawmenu()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a background colour for the current page and applies it to the form at
    ''' once. It stores the colour as a hex OLE colour both in pagescolors and under key pageNcolor
    ''' in settings.dat.
    ''' </summary>
    Private Sub ButtonItem139_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItem139.Click
        On Error Resume Next

        On Error Resume Next

        ' The stored hex string is turned back into an OLE colour through HexToLong, so the dialog
        ' opens on the page's current colour.
        color2.SelectedColor = ColorTranslator.FromOle(CInt(HexToLong(pagescolors(currentpage))))
        ' Cancel leaves the form, pagescolors and settings.dat unchanged.
        If color2.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return
        BackColor = color2.SelectedColor
        ' ToOle packs the colour as blue, green, red from high byte to low, so pure red becomes
        ' 255 and is stored as "0000FF", while pure blue is stored as "FF0000". X6 pads with
        ' leading zeros to at least six digits.
        pagescolors(currentpage) = ColorTranslator.ToOle(color2.SelectedColor).ToString("X6")
        Dim scolor As String
        scolor = ColorTranslator.ToOle(color2.SelectedColor).ToString("X6")

        ' Only the key for the current page is written. The form's BackColor was already set
        ' above, and no drawmenu call follows.
        If currentpage = 1 Then

            WritePrivateProfileString("main", "page1color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 2 Then

            WritePrivateProfileString("main", "page2color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 3 Then

            WritePrivateProfileString("main", "page3color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 4 Then

            WritePrivateProfileString("main", "page4color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 5 Then

            WritePrivateProfileString("main", "page5color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 6 Then

            WritePrivateProfileString("main", "page6color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 7 Then

            WritePrivateProfileString("main", "page7color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 8 Then

            WritePrivateProfileString("main", "page8color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 9 Then

            WritePrivateProfileString("main", "page9color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 10 Then

            WritePrivateProfileString("main", "page10color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 11 Then

            WritePrivateProfileString("main", "page11color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 12 Then

            WritePrivateProfileString("main", "page12color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 13 Then

            WritePrivateProfileString("main", "page13color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 14 Then

            WritePrivateProfileString("main", "page14color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 15 Then

            WritePrivateProfileString("main", "page15color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 16 Then

            WritePrivateProfileString("main", "page16color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 17 Then

            WritePrivateProfileString("main", "page17color", scolor, mainpath & "\settings.dat")


        End If
        If currentpage = 18 Then

            WritePrivateProfileString("main", "page18color", scolor, mainpath & "\settings.dat")


        End If
    End Sub
End Class
