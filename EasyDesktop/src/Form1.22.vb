' Sets the icon code of one button on the current page when the user picks an icon from a menu.
' Each handler works out two things from currentpage, which runs from 1 to 18: the page's settings
' file, and an offset into the shared icons array, where the offsets step by 72 per page. It then
' stores a fixed code string, "3" to "9" by handler, in two places. One is the icons array, which
' is saved whole to icons.dat. The other is the "icon" key of the button's section in the page
' file, written with WritePrivateProfileString. drawmenu runs only after both stores succeed, and
' each handler relies on currentpage, editwhichbutton, mainpath and icons being set before the
' menu item is chosen.
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ShellLib
Imports easydesktop.SoftDevelopers.FileSizeUtils

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Assigns icon code "3" to the button being edited. The page and button come from the form
    ''' fields currentpage and editwhichbutton, not from the sender.
    ''' </summary>
    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        ' A failing step, such as an index outside the icons array or a locked file, stops the
        ' remaining steps. The file is closed, a message is shown and the menu is not redrawn.
        On Error GoTo SaveFailed
        ' Holds the full path of the current page's settings file; it is read only by
        ' WritePrivateProfileString near the end.
        Dim ipath As String

        ' Page n maps to "pagen.dat" in mainpath, so page 7 gives mainpath & "\page7.dat". Only
        ' pages 1 to 18 have a branch.
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        ' iVal is the first index of the page's block in icons, equal to (currentpage - 1) * 72.
        ' Page 1 starts at 0 and page 18 at 1224.
        Dim iVal As Integer
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' Turns the button number within the page into an index into the whole array. For example,
        ' page 3 with button 5 gives 144 + 5 = 149. The result stays in the form field currentitem
        ' after the handler returns.
        currentitem = editwhichbutton + iVal
        icons(currentitem) = "3"
        ' Uses file number 1. If that number is already open elsewhere, FileOpen raises an error
        ' and control jumps to SaveFailed before anything is written to disk.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        ' Writes the entire array from the start of the file, so the saved codes for every page
        ' are replaced together, not only entry currentitem.
        FilePut(1, icons)
        ' Closed before the page file is touched, which frees file number 1 for the next handler.
        FileClose(1)


        ' The value must be the code stored in icons(currentitem) above, or the two stores
        ' disagree. The section is the page-local button number, not currentitem. Each page file
        ' numbers its buttons from its own start.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "3", ipath)
        ' Runs only after both stores have succeeded; an error in either jumps past it, so the
        ' menu is redrawn only from a completed save.
        drawmenu()


        ' Keeps the success path out of the error block below, so no message is shown when
        ' everything worked.
        Exit Sub
SaveFailed:
        ' Releases file number 1 in case the error struck between FileOpen and FileClose;
        ' otherwise the next handler's FileOpen on number 1 would fail.
        FileClose(1)
        ' Err.Description carries the text of whichever step failed, such as the array index or
        ' the file access.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Assigns icon code "4" to the button being edited, following the same steps as the code "3"
    ''' handler.
    ''' </summary>
    Private Sub StarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StarToolStripMenuItem.Click
        ' Any failure below skips the remaining steps, including drawmenu, and shows a message
        ' instead.
        On Error GoTo SaveFailed
        Dim ipath As String

        ' currentpage holds one value, so at most one branch matches; the rest are still checked
        ' but change nothing.
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        Dim iVal As Integer
        ' Each page block is 72 entries apart, so page 10 begins at 648, which is 9 * 72.
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' The array index combines the page offset with the local button number; the page file
        ' below uses only the local number.
        currentitem = editwhichbutton + iVal
        icons(currentitem) = "4"
        ' The array is written back before the page file, so a failure in
        ' WritePrivateProfileString leaves icons.dat already updated.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        ' Kept equal to the code in icons(currentitem). Uses the local button number as the
        ' section in the page file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "4", ipath)
        ' The redraw follows the save, so what is shown matches what was written.
        drawmenu()


        Exit Sub
SaveFailed:
        ' Frees file number 1 so later saves can open it again.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Assigns icon code "5" to the button being edited, reusing the shared page-to-file and
    ''' page-to-offset mapping.
    ''' </summary>
    Private Sub ApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationToolStripMenuItem.Click
        On Error GoTo SaveFailed
        Dim ipath As String

        ' The file name is built by appending the page number to "page", so page 12 maps to
        ' mainpath & "\page12.dat".
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        ' Same offsets as the other handlers: page 18 gives 17 * 72 = 1224.
        Dim iVal As Integer
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' For page 1 the offset is 0, so the global index equals editwhichbutton.
        currentitem = editwhichbutton + iVal
        ' Must match the value written to the page file below.
        icons(currentitem) = "5"
        ' Rewrites icons.dat in binary mode with the full in-memory array, including any codes
        ' changed earlier in the session.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        ' Format with "#" turns the button number into the section name, so button 12 writes key
        ' "icon" in section "12" of the page file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "5", ipath)
        drawmenu()


        Exit Sub
SaveFailed:
        FileClose(1)
        ' The save is abandoned, and the in-memory entry may already hold the new code even though
        ' it was not written to disk.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Assigns icon code "6" to the button being edited. Only the stored string differs from the
    ''' other handlers.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo SaveFailed
        Dim ipath As String

        ' Chooses the settings file for the page being shown; the same page number also picks the
        ' array offset below.
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        Dim iVal As Integer
        ' The offset keeps each page's buttons in their own block of icons, so page 4 uses entries
        ' from 216 upward.
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' The index is stored in the form field, not in a local, so it reflects the last button
        ' edited.
        currentitem = editwhichbutton + iVal
        ' Must match the value written to the page file below.
        icons(currentitem) = "6"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        ' Saves the whole array at once, so the file always holds every page's codes as they stand
        ' in memory.
        FilePut(1, icons)
        FileClose(1)


        ' The INI-style write keys the value by section and key, so repeating it for the same
        ' button overwrites the earlier code instead of adding a new entry.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "6", ipath)
        drawmenu()


        Exit Sub
SaveFailed:
        ' Closes file number 1 whether or not it was open when the error occurred.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Assigns icon code "7" to the button being edited, through the same two stores and redraw.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        On Error GoTo SaveFailed
        Dim ipath As String

        ' Pages 1 to 18 each have their own settings file in mainpath.
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        Dim iVal As Integer
        ' The array offset is 72 times one less than the page number, so page 5 starts at 288.
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' Page 2 with button 1 gives 72 + 1 = 73.
        currentitem = editwhichbutton + iVal
        ' Must match the value written to the page file below.
        icons(currentitem) = "7"
        ' File number 1 is opened and closed within these three lines, so it is held only while
        ' the array is written.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        ' The value written here is the same string just stored in icons(currentitem).
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "7", ipath)
        ' The redraw follows both stores so the new code is already saved when the menu is
        ' rebuilt.
        drawmenu()


        Exit Sub
SaveFailed:
        FileClose(1)
        ' The message shows the reason for the failure, and no redraw follows.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Assigns icon code "8" to the button being edited. currentpage must be between 1 and 18 for a
    ''' settings file and offset to be chosen.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        On Error GoTo SaveFailed
        Dim ipath As String

        ' Maps the current page number to the name of its own .dat settings file.
        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        Dim iVal As Integer
        ' The offsets are multiples of 72, so page 13 starts at 864.
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' Page 6 with button 10 gives 360 + 10 = 370.
        currentitem = editwhichbutton + iVal
        ' Must match the value written to the page file below.
        icons(currentitem) = "8"
        ' Binary mode with default access and sharing; a file locked by another process raises an
        ' error and jumps to SaveFailed.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        ' Writes code "8" under the local button number's section in the current page's file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "8", ipath)
        drawmenu()


        Exit Sub
SaveFailed:
        FileClose(1)
        ' Reports the error and ends the handler, leaving any store that already ran in place.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps, with icon code "9".
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        ' Sends any failure in the steps below to SaveFailed, which closes the file and reports
        ' the error.
        On Error GoTo SaveFailed
        Dim ipath As String

        If currentpage = 1 Then ipath = mainpath & "\page1.dat"
        If currentpage = 2 Then ipath = mainpath & "\page2.dat"
        If currentpage = 3 Then ipath = mainpath & "\page3.dat"
        If currentpage = 4 Then ipath = mainpath & "\page4.dat"
        If currentpage = 5 Then ipath = mainpath & "\page5.dat"
        If currentpage = 6 Then ipath = mainpath & "\page6.dat"
        If currentpage = 7 Then ipath = mainpath & "\page7.dat"
        If currentpage = 8 Then ipath = mainpath & "\page8.dat"
        If currentpage = 9 Then ipath = mainpath & "\page9.dat"
        If currentpage = 10 Then ipath = mainpath & "\page10.dat"
        If currentpage = 11 Then ipath = mainpath & "\page11.dat"
        If currentpage = 12 Then ipath = mainpath & "\page12.dat"
        If currentpage = 13 Then ipath = mainpath & "\page13.dat"
        If currentpage = 14 Then ipath = mainpath & "\page14.dat"
        If currentpage = 15 Then ipath = mainpath & "\page15.dat"
        If currentpage = 16 Then ipath = mainpath & "\page16.dat"
        If currentpage = 17 Then ipath = mainpath & "\page17.dat"
        If currentpage = 18 Then ipath = mainpath & "\page18.dat"
        Dim iVal As Integer
        ' Page 18 starts at 1224, the last block covered by these branches.
        If currentpage = 1 Then iVal = 0
        If currentpage = 2 Then iVal = 72
        If currentpage = 3 Then iVal = 144
        If currentpage = 4 Then iVal = 216
        If currentpage = 5 Then iVal = 288
        If currentpage = 6 Then iVal = 360
        If currentpage = 7 Then iVal = 432
        If currentpage = 8 Then iVal = 504
        If currentpage = 9 Then iVal = 576
        If currentpage = 10 Then iVal = 648
        If currentpage = 11 Then iVal = 720
        If currentpage = 12 Then iVal = 792
        If currentpage = 13 Then iVal = 864
        If currentpage = 14 Then iVal = 936
        If currentpage = 15 Then iVal = 1008
        If currentpage = 16 Then iVal = 1080
        If currentpage = 17 Then iVal = 1152
        If currentpage = 18 Then iVal = 1224
        ' Page 9 with button 2 gives 576 + 2 = 578.
        currentitem = editwhichbutton + iVal
        ' Must match the value written to the page file below.
        icons(currentitem) = "9"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        ' Frees file number 1 before the page file is written.
        FileClose(1)


        ' Section and key match the other handlers, so choosing a different icon later replaces
        ' this value.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "9", ipath)
        ' Runs only when both saves finished without error.
        drawmenu()


        Exit Sub
SaveFailed:
        FileClose(1)
        ' Err.Description gives the failing step's message in the dialog.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

End Class
