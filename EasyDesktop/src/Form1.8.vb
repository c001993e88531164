' Serves the page-forward and page-back buttons of an 18-page button menu, and a command that
' alphabetizes a run of buttons on the current page. Both page buttons set currentpage and then
' call that page's own click handler, wrapping from page 18 to page 1 and from page 1 to page 18.
' The alphabetize command maps currentpage to its page file and to a 72-slot offset into the
' shared menu arrays. It then finds the filled run of titles from the selected slot, sorts that
' run by title through ListView1, and writes every field back to the arrays and to the page file.
' Finally it saves the whole arrays to their binary files and calls drawmenu.
Imports DevExpress.XtraBars.Alerter
Imports System.Drawing.Imaging
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System.Security.Permissions

Partial Public Class Form1

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Used as a sorting buffer by AlphabetizeMenuItem20_Click. Each button becomes one item, with
    ''' its title as Text and its other sixteen fields as subitems; the items are read back in
    ''' sorted order and the list is then cleared.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    ''' <summary>
    ''' Moves to the next page by setting currentpage first and then calling that page's handler as
    ''' though its button were clicked. Pages 1 to 9 go through ButtonItem4 to ButtonItem12, and
    ''' pages 10 to 18 through ButtonPage10 to ButtonPage18. A currentpage outside 1 to 18 matches
    ''' no branch, so nothing happens.
    ''' </summary>
    Private Sub ButtonItem115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem115.Click
        On Error Resume Next
        ' Skips the step when another window is active, unless isloading is nonzero. On Error
        ' Resume Next also means an error raised inside a called handler does not surface here.
        If GetActiveWindow() <> Me.Handle And isloading = 0 Then
            Exit Sub
        End If
        ' noArgs is never assigned, so the page handlers reached from here receive Nothing for e,
        ' and the constant vbNull as sender.
        Dim noArgs As System.EventArgs
        If currentpage = 1 Then
            currentpage = 2
            ButtonItem5_Click(vbNull, noArgs)
        ElseIf currentpage = 2 Then
            currentpage = 3
            ButtonItem6_Click(vbNull, noArgs)
        ElseIf currentpage = 3 Then
            currentpage = 4
            ButtonItem7_Click(vbNull, noArgs)
        ElseIf currentpage = 4 Then
            currentpage = 5
            ButtonItem8_Click(vbNull, noArgs)
        ElseIf currentpage = 5 Then
            currentpage = 6
            ButtonItem9_Click(vbNull, noArgs)
        ElseIf currentpage = 6 Then
            currentpage = 7
            ButtonItem10_Click(vbNull, noArgs)
        ElseIf currentpage = 7 Then
            currentpage = 8
            ButtonItem11_Click(vbNull, noArgs)
        ElseIf currentpage = 8 Then
            currentpage = 9
            ButtonItem12_Click(vbNull, noArgs)
        ElseIf currentpage = 9 Then
            currentpage = 10
            ButtonPage10_Click(vbNull, noArgs)
        ElseIf currentpage = 10 Then
            currentpage = 11
            ButtonPage11_Click(vbNull, noArgs)
        ElseIf currentpage = 11 Then
            currentpage = 12
            ButtonPage12_Click(vbNull, noArgs)
        ElseIf currentpage = 12 Then
            currentpage = 13
            ButtonPage13_Click(vbNull, noArgs)
        ElseIf currentpage = 13 Then
            currentpage = 14
            ButtonPage14_Click(vbNull, noArgs)
        ElseIf currentpage = 14 Then
            currentpage = 15
            ButtonPage15_Click(vbNull, noArgs)
        ElseIf currentpage = 15 Then
            currentpage = 16
            ButtonPage16_Click(vbNull, noArgs)
        ElseIf currentpage = 16 Then
            currentpage = 17
            ButtonPage17_Click(vbNull, noArgs)
        ElseIf currentpage = 17 Then
            currentpage = 18
            ButtonPage18_Click(vbNull, noArgs)
        ElseIf currentpage = 18 Then
            ' Wrap-around: the last page returns to page 1, whose handler is ButtonItem4_Click.
            currentpage = 1
            ButtonItem4_Click(vbNull, noArgs)
        End If
    End Sub

    ''' <summary>
    ''' Steps backwards in the same way as ButtonItem115_Click, with the same guard and the same
    ''' handler for each page.
    ''' </summary>
    Private Sub ButtonItem114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem114.Click
        On Error Resume Next
        If GetActiveWindow() <> Me.Handle And isloading = 0 Then
            Exit Sub
        End If
        Dim noArgs As System.EventArgs
        If currentpage = 1 Then
            ' Wrap-around: page 1 goes to the last page.
            currentpage = 18
            ButtonPage18_Click(vbNull, noArgs)
        ElseIf currentpage = 2 Then
            currentpage = 1
            ButtonItem4_Click(vbNull, noArgs)
        ElseIf currentpage = 3 Then
            currentpage = 2
            ButtonItem5_Click(vbNull, noArgs)
        ElseIf currentpage = 4 Then
            currentpage = 3
            ButtonItem6_Click(vbNull, noArgs)
        ElseIf currentpage = 5 Then
            currentpage = 4
            ButtonItem7_Click(vbNull, noArgs)
        ElseIf currentpage = 6 Then
            currentpage = 5
            ButtonItem8_Click(vbNull, noArgs)
        ElseIf currentpage = 7 Then
            currentpage = 6
            ButtonItem9_Click(vbNull, noArgs)
        ElseIf currentpage = 8 Then
            currentpage = 7
            ButtonItem10_Click(vbNull, noArgs)
        ElseIf currentpage = 9 Then
            currentpage = 8
            ButtonItem11_Click(vbNull, noArgs)
        ElseIf currentpage = 10 Then
            currentpage = 9
            ButtonItem12_Click(vbNull, noArgs)
        ElseIf currentpage = 11 Then
            currentpage = 10
            ButtonPage10_Click(vbNull, noArgs)
        ElseIf currentpage = 12 Then
            currentpage = 11
            ButtonPage11_Click(vbNull, noArgs)
        ElseIf currentpage = 13 Then
            currentpage = 12
            ButtonPage12_Click(vbNull, noArgs)
        ElseIf currentpage = 14 Then
            currentpage = 13
            ButtonPage13_Click(vbNull, noArgs)
        ElseIf currentpage = 15 Then
            currentpage = 14
            ButtonPage14_Click(vbNull, noArgs)
        ElseIf currentpage = 16 Then
            currentpage = 15
            ButtonPage15_Click(vbNull, noArgs)
        ElseIf currentpage = 17 Then
            currentpage = 16
            ButtonPage16_Click(vbNull, noArgs)
        ElseIf currentpage = 18 Then
            currentpage = 17
            ButtonPage17_Click(vbNull, noArgs)
        End If
    End Sub

    Private Sub ButtonItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem18.Click

    End Sub

    ''' <summary>
    ''' Sorts buttons on the current page by title: ascending, or descending when ShiftDown is True.
    ''' The run starts at the selected slot editwhichbutton and ends before the first empty title or
    ''' at the page's last slot. Every field of a button moves with its title, both the in-memory
    ''' arrays and the keys kept only in the page file.
    ''' </summary>
    Private Sub AlphabetizeMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlphabetizeMenuItem20.Click
        On Error Resume Next

        Dim myfilename As String
        Dim ret As Object
        Dim spaces As String
        Dim var1 As String
        Dim var2 As String
        Dim until As Integer
        Dim i As Integer
        Dim x As Integer
        Dim tempvar As Integer
        Dim listindex As Integer

        ' Each page has its own INI-style file, page1.dat to page18.dat under mainpath. Sections
        ' in that file are named by the slot number within the page.
        If currentpage = 1 Then
            myfilename = mainpath & "\" & "page1.dat"
        End If
        If currentpage = 2 Then
            myfilename = mainpath & "\" & "page2.dat"
        End If
        If currentpage = 3 Then
            myfilename = mainpath & "\" & "page3.dat"
        End If
        If currentpage = 4 Then
            myfilename = mainpath & "\" & "page4.dat"
        End If
        If currentpage = 5 Then
            myfilename = mainpath & "\" & "page5.dat"
        End If
        If currentpage = 6 Then
            myfilename = mainpath & "\" & "page6.dat"
        End If
        If currentpage = 7 Then
            myfilename = mainpath & "\" & "page7.dat"
        End If
        If currentpage = 8 Then
            myfilename = mainpath & "\" & "page8.dat"
        End If
        If currentpage = 9 Then
            myfilename = mainpath & "\" & "page9.dat"
        End If
        If currentpage = 10 Then
            myfilename = mainpath & "\" & "page10.dat"
        End If
        If currentpage = 11 Then
            myfilename = mainpath & "\" & "page11.dat"
        End If
        If currentpage = 12 Then
            myfilename = mainpath & "\" & "page12.dat"
        End If
        If currentpage = 13 Then
            myfilename = mainpath & "\" & "page13.dat"
        End If
        If currentpage = 14 Then
            myfilename = mainpath & "\" & "page14.dat"
        End If
        If currentpage = 15 Then
            myfilename = mainpath & "\" & "page15.dat"
        End If
        If currentpage = 16 Then
            myfilename = mainpath & "\" & "page16.dat"
        End If
        If currentpage = 17 Then
            myfilename = mainpath & "\" & "page17.dat"
        End If
        If currentpage = 18 Then
            myfilename = mainpath & "\" & "page18.dat"
        End If

        ' tempvar is the page's offset into the shared arrays, (currentpage - 1) * 72, so slot s
        ' on page p sits at index tempvar + s. Example: page 3 gives 144, and its slot 5 is index
        ' 149.
        If currentpage = 1 Then
            tempvar = 0
        End If
        If currentpage = 2 Then
            tempvar = 72
        End If
        If currentpage = 3 Then
            tempvar = 144
        End If
        If currentpage = 4 Then
            tempvar = 216
        End If
        If currentpage = 5 Then
            tempvar = 288
        End If
        If currentpage = 6 Then
            tempvar = 360
        End If
        If currentpage = 7 Then
            tempvar = 432
        End If
        If currentpage = 8 Then
            tempvar = 504
        End If
        If currentpage = 9 Then
            tempvar = 576
        End If
        If currentpage = 10 Then
            tempvar = 648
        End If
        If currentpage = 11 Then
            tempvar = 720
        End If
        If currentpage = 12 Then
            tempvar = 792
        End If
        If currentpage = 13 Then
            tempvar = 864
        End If
        If currentpage = 14 Then
            tempvar = 936
        End If
        If currentpage = 15 Then
            tempvar = 1008
        End If
        If currentpage = 16 Then
            tempvar = 1080
        End If
        If currentpage = 17 Then
            tempvar = 1152
        End If
        If currentpage = 18 Then
            tempvar = 1224
        End If

        currentitem = editwhichbutton + tempvar

        ' 1296 equals 1224 + 72, the last slot of page 18. That index is refused with its own
        ' message before the run search starts.
        If currentitem = 1296 Then
            MsgBox("Menu buttons could not be alphabetized.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EasyDesktop")
            Exit Sub
        End If

        ' Stays one past the page's last slot when every title from the selected slot to the end
        ' of the page is filled, so the run then ends at the page's last slot.
        until = tempvar + 73

        ' Finds the first empty title between the selected slot and the page's last slot, tempvar
        ' + 72; the run to sort is currentitem to until - 1. Example: on page 2, slot 5 gives
        ' currentitem 77. If titles 77 to 80 are filled and 81 is empty, until becomes 81 and four
        ' buttons are sorted.
        For i = currentitem To tempvar + 72
            If menutitle(i) = "" Then
                until = i
                Exit For
            End If
        Next

        ' until = currentitem + 1 means the run holds only the selected button. If the selected
        ' title is itself empty, until equals currentitem and this check passes. Both copy loops
        ' then run zero times, but the array files are still rewritten and drawmenu is still
        ' called.
        If until = currentitem + 1 Then
            MsgBox("You can not alphabetize a single menu button.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EasyDesktop")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' Sorting is set before any item is added, so the ListView places each item by its Text,
        ' the title, as it is inserted. Subitems play no part in the order, so equal titles give
        ' no defined order among their fields.
        If ShiftDown = True Then
            ListView1.Sorting = SortOrder.Descending
        Else
            ListView1.Sorting = SortOrder.Ascending
        End If
        For x = currentitem To until - 1
            Dim lvi As New System.Windows.Forms.ListViewItem

            ' SubItems(1) to SubItems(7) hold startups, menucenter, descriptions, menuhide, icons,
            ' menutextcolor and menubackcolor, in that order. The read-back loop relies on these
            ' positions.
            lvi.Text = menutitle(x)
            lvi.SubItems.Add(startups(x))
            lvi.SubItems.Add(menucenter(x))
            lvi.SubItems.Add(descriptions(x))
            lvi.SubItems.Add(menuhide(x))
            lvi.SubItems.Add(icons(x))
            lvi.SubItems.Add(menutextcolor(x))
            lvi.SubItems.Add(menubackcolor(x))

            ' The nine fields in SubItems(8) to SubItems(16) exist only in the page file. Each
            ' read fills a 1024-space buffer, and GetPrivateProfileString returns the number of
            ' characters copied, so Left(spaces, ret) drops the padding. A missing key comes back
            ' empty through the empty default.
            spaces = Space(1024)
            ' Format with "#" turns the in-page slot number into the section name without padding.
            ' Example: index 149 on page 3 gives section "5".
            var1 = Format(x - tempvar, "#")
            var2 = "runstyle"
            ret = GetPrivateProfileString(var1, var2, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var2 = Format(x - tempvar, "#")
            var1 = "admin"
            ' var1 and var2 swap roles from block to block, but the section argument is always the
            ' slot number and the key is always the field name.
            ret = GetPrivateProfileString(var2, var1, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var1 = Format(x - tempvar, "#")
            var2 = "launchatstartup"
            ret = GetPrivateProfileString(var1, var2, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var2 = Format(x - tempvar, "#")
            var1 = "password"
            ret = GetPrivateProfileString(var2, var1, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var1 = Format(x - tempvar, "#")
            var2 = "prompt"
            ret = GetPrivateProfileString(var1, var2, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var2 = Format(x - tempvar, "#")
            var1 = "macro"
            ret = GetPrivateProfileString(var2, var1, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var1 = Format(x - tempvar, "#")
            var2 = "defaultdir"
            ret = GetPrivateProfileString(var1, var2, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var2 = Format(x - tempvar, "#")
            var1 = "switches"
            ret = GetPrivateProfileString(var2, var1, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            spaces = Space(1024)
            var1 = Format(x - tempvar, "#")
            var2 = "commandline"
            ret = GetPrivateProfileString(var1, var2, "", spaces, 1024, myfilename)
            lvi.SubItems.Add(Strings.Left(spaces, ret))

            ListView1.Items.Add(lvi)
        Next

        ' listindex walks the sorted items while x walks the slots in order, so the first sorted
        ' item lands in slot currentitem, the next in currentitem + 1, and so on.
        listindex = 0

        For x = currentitem To until - 1
            menutitle(x) = ListView1.Items(listindex).Text

            spaces = menutitle(x)
            var1 = Format(x - tempvar, "#")
            var2 = "title"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            startups(x) = ListView1.Items(listindex).SubItems(1).Text

            spaces = startups(x)
            var2 = Format(x - tempvar, "#")
            ' launchatstartup gets startups(x) here, and later gets SubItems(10), which was read
            ' from the same key. The later write is the value left in the page file.
            var1 = "launchatstartup"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            menucenter(x) = ListView1.Items(listindex).SubItems(2).Text

            spaces = menucenter(x)
            var1 = Format(x - tempvar, "#")
            var2 = "center"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            descriptions(x) = ListView1.Items(listindex).SubItems(3).Text

            spaces = descriptions(x)
            var2 = Format(x - tempvar, "#")
            var1 = "description"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            menuhide(x) = ListView1.Items(listindex).SubItems(4).Text

            spaces = menuhide(x)
            var1 = Format(x - tempvar, "#")
            var2 = "hidden"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            icons(x) = ListView1.Items(listindex).SubItems(5).Text

            spaces = icons(x)
            var2 = Format(x - tempvar, "#")
            var1 = "icon"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            menutextcolor(x) = ListView1.Items(listindex).SubItems(6).Text

            spaces = menutextcolor(x)
            var1 = Format(x - tempvar, "#")
            var2 = "textcolor"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            menubackcolor(x) = ListView1.Items(listindex).SubItems(7).Text

            spaces = menubackcolor(x)
            var2 = Format(x - tempvar, "#")
            var1 = "backcolor"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            ' Fields kept only in the page file are written straight from their subitems, so they
            ' stay with the title they were read alongside.
            spaces = ListView1.Items(listindex).SubItems(8).Text
            var1 = Format(x - tempvar, "#")
            var2 = "runstyle"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(9).Text
            var2 = Format(x - tempvar, "#")
            var1 = "admin"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(10).Text
            var1 = Format(x - tempvar, "#")
            var2 = "launchatstartup"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(11).Text
            var2 = Format(x - tempvar, "#")
            var1 = "password"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(12).Text
            var1 = Format(x - tempvar, "#")
            var2 = "prompt"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(13).Text
            var2 = Format(x - tempvar, "#")
            var1 = "macro"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(14).Text
            var1 = Format(x - tempvar, "#")
            var2 = "defaultdir"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(15).Text
            var2 = Format(x - tempvar, "#")
            var1 = "switches"
            WritePrivateProfileString(var2, var1, spaces, myfilename)

            spaces = ListView1.Items(listindex).SubItems(16).Text
            var1 = Format(x - tempvar, "#")
            var2 = "commandline"
            WritePrivateProfileString(var1, var2, spaces, myfilename)

            listindex = listindex + 1
        Next

        ' Emptying the ListView lets the next alphabetize start from zero items. Leftover items
        ' would mix into the sort and shift the indices read above.
        ListView1.Clear()

        ' The entire arrays are saved, not just the sorted run, each to its own binary file
        ' through file number 1, which is opened and closed in turn. The page-file-only fields are
        ' not part of these files.
        FileOpen(1, mainpath & "\" & "title.dat", OpenMode.Binary)
        FilePut(1, menutitle)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "color.dat", OpenMode.Binary)
        FilePut(1, menubackcolor)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "tcolor.dat", OpenMode.Binary)
        FilePut(1, menutextcolor)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "center.dat", OpenMode.Binary)
        FilePut(1, menucenter)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "desc.dat", OpenMode.Binary)
        FilePut(1, descriptions)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "hide.dat", OpenMode.Binary)
        FilePut(1, menuhide)
        FileClose(1)
        FileOpen(1, mainpath & "\" & "startups.dat", OpenMode.Binary)
        FilePut(1, startups)
        FileClose(1)

        ' drawmenu is called only after both the arrays and the files hold the new order. Because
        ' of On Error Resume Next, a step that fails above still reaches this call and the cursor
        ' reset.
        drawmenu()

        Cursor = Cursors.Default
    End Sub

End Class
