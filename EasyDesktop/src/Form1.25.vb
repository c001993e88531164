' Each of seven menu commands stores a fixed icon code, "14" through "20", for the button being
' edited on the page now shown, and one more command opens a file explorer window. An icon command
' reads two form fields that must already be set: currentpage and editwhichbutton. It turns the
' page into a settings file path and a 72-slot offset, and sets the slot in the shared icons list.
' It then rewrites icons.dat through file number 1, writes the same code into the page file and
' calls drawmenu. The first error in any of these commands jumps to its own SaveFailed label,
' which closes file number 1 and shows the error text.
Imports System.EventArgs
Imports System.Type
Imports System.Media
Imports System.Diagnostics
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Form
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports Telerik.WinControls
Imports System.Windows.Forms
Imports System.Security.AccessControl
Imports DevExpress.Utils

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Sets the icon of the button being edited on the current page to code "14". The code is saved
    ''' to icons, to icons.dat and to the page's settings file, and then the menu is redrawn.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        ' A failing step, such as a bad index, a failed open or a failed profile write, stops the
        ' remaining steps. The file is closed, a message is shown and the menu is not redrawn.
        On Error GoTo SaveFailed
        ' Declared without a value; the chain of page tests below is the only thing that fills it,
        ' so currentpage must hold the shown page before this click arrives.
        Dim per As String


        ' Picks the settings file of the page now shown. For a page number outside 1 to 18 no
        ' branch matches and per is left unset.
        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        ' These are separate Ifs rather than ElseIf, so all 18 tests run on every click, but only
        ' one can match because currentpage holds a single value.
        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        ' The same page file names are built by the reset-colour command, so both commands write
        ' into one file per page.
        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' Each page owns a block of 72 slots in icons, so s is (currentpage - 1) * 72. Page 1
        ' starts at 0 and page 18 at 1224. For a page number outside 1 to 18 no branch matches and
        ' s keeps its default of 0.
        Dim s As Integer
        ' These offsets are one less than the first slot used by the clear and reset commands:
        ' page 2 gives 72 here and 73 there, so button 1 on page 2 lands in slot 73.
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' The list index adds the page block to the button number. For example, button 5 on page 3
        ' gives 144 + 5 = 149. currentitem is a form field, so other code can still see the new
        ' index after this handler returns.
        currentitem = editwhichbutton + s
        ' The old value in the slot is overwritten without being read. Button 72 on page 18 gives
        ' 1224 + 72 = 1296, the highest slot the clear command touches. A sum past the list's
        ' upper bound raises an error and jumps to SaveFailed before any file is opened.
        icons(currentitem) = "14"
        ' Binary mode opens or creates the file without truncating it, and FilePut writes the
        ' whole list from the start, not just the changed slot. File number 1 is fixed, so no
        ' other file may be open under that number when this runs.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        ' Closing here frees file number 1 before the page file is written and before any other
        ' handler opens it again.
        FileClose(1)

        ' The section name is the bare button number without the page offset, because each page
        ' has its own file. Button 5 on page 3 is section "5" in page3.dat, while its list slot is
        ' 149. The value written here must match the one put into icons above, or the two stores
        ' disagree.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "14", per)

        ' The menu is redrawn only after the list and both files have been given the new icon.
        drawmenu()
        ' Leaves before the label, so a successful run never reaches the close and message below.
        Exit Sub
SaveFailed:
        ' When the failure came after FileOpen, this releases file number 1 so the next command
        ' that uses that number can open it.
        FileClose(1)
        ' The menu is not redrawn on this path, so the screen keeps showing the previous icon even
        ' if the list slot already changed.
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "15".
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ' The first error skips every later step. If FileOpen fails, for example, the list slot
        ' already holds "15" while icons.dat and the page file keep the old code.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' Declared inside the handler, so every click starts from 0 and an offset can never carry
        ' over from a page shown earlier.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 10 on page 7 gives 432 + 10 = 442. The profile write further down uses section
        ' "10" of page7.dat for the same button.
        currentitem = editwhichbutton + s
        icons(currentitem) = "15"
        ' File number 1 must be free at this point. The clear command on this form also uses
        ' number 1 for each of its eight files and closes each one before the next open.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        FileClose(1)

        ' The page file gets the same code "15" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "15", per)

        ' The redraw comes last, so a failure in any earlier step leaves the old menu on screen.
        drawmenu()
        Exit Sub
SaveFailed:
        ' Runs only after a jump from a failed step; the normal path left through Exit Sub just
        ' above.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "16".
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' Uses the same error route as the other icon commands: a failed step ends the work at
        ' SaveFailed, and the rest is skipped.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' The offset is always a multiple of 72, which ties slot numbers to pages: slot 360 is the
        ' last one on page 5 and slot 361 the first on page 6.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 1 on page 1 gives 0 + 1 = 1, the first slot of the list, so editwhichbutton is
        ' expected to count from 1 on every page.
        currentitem = editwhichbutton + s
        icons(currentitem) = "16"
        ' The whole list is written again, so every page's icon codes go back to disk, not only
        ' the one slot that changed.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        FileClose(1)

        ' The page file gets the same code "16" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "16", per)

        ' The redraw runs only after both stores hold "16", so what is drawn matches what was
        ' saved.
        drawmenu()
        Exit Sub
SaveFailed:
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "17".
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        ' Like the other icon commands, this one stops at the first error, so the later writes and
        ' the redraw happen only if every earlier step succeeded.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' Any page number outside 1 to 18 leaves the offset at 0, so the button number alone picks
        ' a slot in page 1's block.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 36 on page 12 gives 792 + 36 = 828. currentitem keeps 828 after the handler
        ' returns.
        currentitem = editwhichbutton + s
        icons(currentitem) = "17"
        ' The path is mainpath plus "\icons.dat", the same file the clear command rewrites when it
        ' empties a page.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        FileClose(1)

        ' The page file gets the same code "17" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "17", per)

        ' Called after FileClose and after the page file write, so file number 1 is already free
        ' when drawing starts.
        drawmenu()
        Exit Sub
SaveFailed:
        ' Without this close, a failure after FileOpen would leave file number 1 held, and the
        ' next FileOpen on that number would fail too.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "18".
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        ' With On Error GoTo in place, an exception from any call below ends the normal path at
        ' the first failing step.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' The page tests run in a fixed order from 1 to 18, but the order does not matter because
        ' at most one matches.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 20 on page 15 gives 1008 + 20 = 1028, inside page 15's block of 1009 to 1080.
        currentitem = editwhichbutton + s
        ' Each icon command writes exactly one slot; the codes "14" to "20" differ only in this
        ' string and in the matching profile value.
        icons(currentitem) = "18"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        ' Closing before the profile write keeps the two stores independent: the page file is
        ' written through the profile call, not through file number 1.
        FileClose(1)

        ' The page file gets the same code "18" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "18", per)

        ' drawmenu runs only on the success path, once per click.
        drawmenu()
        Exit Sub
SaveFailed:
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "19".
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        ' Errors go to SaveFailed as in the other icon commands, so a failed save shows its error
        ' text instead of being ignored.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' s depends only on currentpage, never on the button number, so every button on a page
        ' shares one offset.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 72 on page 1 gives 0 + 72 = 72, the last slot of page 1. Button 1 on page 2 gives
        ' 73, so blocks neither overlap nor leave gaps.
        currentitem = editwhichbutton + s
        ' The list is changed in memory before any file is touched, so a failed FileOpen leaves
        ' memory and disk holding different codes.
        icons(currentitem) = "19"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)

        FileClose(1)

        ' The page file gets the same code "19" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "19", per)

        ' Redrawing shows code "19" for the edited button only after both stores have been
        ' written.
        drawmenu()
        Exit Sub
SaveFailed:
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem13_Click, storing icon code "20".
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        ' Same error route as the other six icon commands: the first failure jumps to SaveFailed,
        ' and nothing after it runs.
        On Error GoTo SaveFailed
        Dim per As String


        If currentpage = 1 Then
            per = mainpath & "\page1.dat"
        End If


        If currentpage = 2 Then
            per = mainpath & "\page2.dat"
        End If


        If currentpage = 3 Then
            per = mainpath & "\page3.dat"
        End If


        If currentpage = 4 Then
            per = mainpath & "\page4.dat"
        End If


        If currentpage = 5 Then
            per = mainpath & "\page5.dat"
        End If


        If currentpage = 6 Then
            per = mainpath & "\page6.dat"
        End If


        If currentpage = 7 Then
            per = mainpath & "\page7.dat"
        End If


        If currentpage = 8 Then
            per = mainpath & "\page8.dat"
        End If


        If currentpage = 9 Then
            per = mainpath & "\page9.dat"
        End If


        If currentpage = 10 Then
            per = mainpath & "\page10.dat"
        End If


        If currentpage = 11 Then
            per = mainpath & "\page11.dat"
        End If


        If currentpage = 12 Then
            per = mainpath & "\page12.dat"
        End If


        If currentpage = 13 Then
            per = mainpath & "\page13.dat"
        End If


        If currentpage = 14 Then
            per = mainpath & "\page14.dat"
        End If


        If currentpage = 15 Then
            per = mainpath & "\page15.dat"
        End If


        If currentpage = 16 Then
            per = mainpath & "\page16.dat"
        End If


        If currentpage = 17 Then
            per = mainpath & "\page17.dat"
        End If

        If currentpage = 18 Then
            per = mainpath & "\page18.dat"
        End If


        ' Page 9 gives 576 and page 10 gives 648. Each step in this chain adds exactly 72.
        Dim s As Integer
        If currentpage = 1 Then
            s = 0
        End If


        If currentpage = 2 Then
            s = 72
        End If
        If currentpage = 3 Then
            s = 144
        End If


        If currentpage = 4 Then
            s = 216
        End If


        If currentpage = 5 Then
            s = 288
        End If


        If currentpage = 6 Then
            s = 360
        End If


        If currentpage = 7 Then
            s = 432
        End If


        If currentpage = 8 Then
            s = 504
        End If


        If currentpage = 9 Then
            s = 576
        End If


        If currentpage = 10 Then
            s = 648
        End If


        If currentpage = 11 Then
            s = 720
        End If


        If currentpage = 12 Then
            s = 792
        End If

        If currentpage = 13 Then
            s = 864
        End If


        If currentpage = 14 Then
            s = 936
        End If


        If currentpage = 15 Then
            s = 1008
        End If


        If currentpage = 16 Then
            s = 1080
        End If


        If currentpage = 17 Then
            s = 1152
        End If


        If currentpage = 18 Then
            s = 1224
        End If


        ' Button 5 on page 18 gives 1224 + 5 = 1229, just after page 17's last slot of 1224.
        currentitem = editwhichbutton + s
        ' "20" is the highest code any of these menu commands stores; every other icon command
        ' here stores a code from "14" to "19".
        icons(currentitem) = "20"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        ' FilePut takes the whole list; with no record number it writes from the current position,
        ' which right after FileOpen is the start of the file.
        FilePut(1, icons)

        FileClose(1)

        ' The page file gets the same code "20" as the list slot above.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "20", per)

        ' This is the last step on the success path; Exit Sub follows, so the error label below is
        ' not reached.
        drawmenu()
        Exit Sub
SaveFailed:
        ' Closing file number 1 here lets a later icon command open icons.dat again.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Opens a file explorer window unless kiosk mode is on. With On Error Resume Next, a failed
    ''' start is dropped without a message and the launcher keeps running.
    ''' </summary>
    Private Sub ButtonItem127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem127.Click
        ' From here on each failing statement is skipped, so a missing or blocked Explorer
        ' produces no dialog.
        On Error Resume Next
        ' Only a kiosk value of 1 blocks the explorer; any other value lets it start.
        If kiosk = 1 Then Exit Sub


        ' A new Process object is made on each click and held only in this local variable, so
        ' repeated clicks start separate windows.
        Dim pro As New Process

        ' The three start settings are all filled in before Start, so their order among themselves
        ' does not matter.
        With pro
            ' With shell execute on, the shell resolves "explorer.exe" without a full path.
            .StartInfo.UseShellExecute = True
            ' No arguments are passed, so Explorer opens at its default location rather than a
            ' given folder.
            .StartInfo.Arguments = ""
            ' A bare file name with no folder; with shell execute on, the system finds it.
            .StartInfo.FileName = "explorer.exe"
            ' If Start throws, Resume Next moves past it and the handler simply returns without
            ' further action.
            .Start()
        End With


    End Sub
End Class
