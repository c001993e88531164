' Three context-menu handlers give the button being edited a fixed icon code ("10", "11" or "12")
' and save that choice in two places before redrawing. Each handler maps the shared currentpage (1
' to 18) to a per-page settings file and to a base offset into the shared icons array. It adds
' editwhichbutton to that offset to find the slot and stores the code there. It then rewrites
' icons.dat in binary, writes the same code under the button's section in the page file, and calls
' drawmenu. A chart click passes the first entry of spacedrives and this form's window handle to
' ShowProps.
Imports Microsoft.Win32
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets icon code "10" for the button on the current page. It relies on editwhichbutton and
    ''' currentpage already holding the button and page being edited when the item is clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' Any runtime error jumps to SaveFailed, so a failed file write shows a message instead of
        ' escaping the handler as an unhandled exception.
        On Error GoTo SaveFailed
        ' Page n uses pageN.dat in mainpath. If currentpage is outside 1 to 18, no branch matches
        ' and IniFile stays unassigned.
        Dim IniFile As String

        'determine page
        If currentpage = 1 Then IniFile = mainpath & "\page1.dat"
        If currentpage = 2 Then IniFile = mainpath & "\page2.dat"
        If currentpage = 3 Then IniFile = mainpath & "\page3.dat"
        If currentpage = 4 Then IniFile = mainpath & "\page4.dat"
        If currentpage = 5 Then IniFile = mainpath & "\page5.dat"
        If currentpage = 6 Then IniFile = mainpath & "\page6.dat"
        If currentpage = 7 Then IniFile = mainpath & "\page7.dat"
        If currentpage = 8 Then IniFile = mainpath & "\page8.dat"
        If currentpage = 9 Then IniFile = mainpath & "\page9.dat"
        If currentpage = 10 Then IniFile = mainpath & "\page10.dat"
        If currentpage = 11 Then IniFile = mainpath & "\page11.dat"
        If currentpage = 12 Then IniFile = mainpath & "\page12.dat"
        If currentpage = 13 Then IniFile = mainpath & "\page13.dat"
        If currentpage = 14 Then IniFile = mainpath & "\page14.dat"
        If currentpage = 15 Then IniFile = mainpath & "\page15.dat"
        If currentpage = 16 Then IniFile = mainpath & "\page16.dat"
        If currentpage = 17 Then IniFile = mainpath & "\page17.dat"
        If currentpage = 18 Then IniFile = mainpath & "\page18.dat"

        ' Each page owns 72 consecutive slots, so the offset equals (currentpage - 1) * 72, which
        ' is 144 for page 3. Outside 1 to 18 the offset stays 0, so the index falls in page 1's
        ' range.
        Dim mainint As Integer
        If currentpage = 1 Then mainint = 0
        If currentpage = 2 Then mainint = 72
        If currentpage = 3 Then mainint = 144
        If currentpage = 4 Then mainint = 216
        If currentpage = 5 Then mainint = 288
        If currentpage = 6 Then mainint = 360
        If currentpage = 7 Then mainint = 432
        If currentpage = 8 Then mainint = 504
        If currentpage = 9 Then mainint = 576
        If currentpage = 10 Then mainint = 648
        If currentpage = 11 Then mainint = 720
        If currentpage = 12 Then mainint = 792
        If currentpage = 13 Then mainint = 864
        If currentpage = 14 Then mainint = 936
        If currentpage = 15 Then mainint = 1008
        If currentpage = 16 Then mainint = 1080
        If currentpage = 17 Then mainint = 1152
        If currentpage = 18 Then mainint = 1224

        ' Example: page 3 with editwhichbutton 5 gives slot 144 + 5 = 149. The result goes into
        ' the shared currentitem field, not a local variable.
        currentitem = editwhichbutton + mainint
        icons(currentitem) = "10"
        ' The whole icons array is written back, not just the changed slot, so icons.dat is
        ' rewritten from memory on every change. File number 1 is a fixed handle that the error
        ' path also closes.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        Dim newItemName As String = "10"
        ' The same code is also written to the page file, under a section named by the button
        ' number formatted with "#" and the key "icon". The choice is therefore recorded both in
        ' the shared array file and in the per-page file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", newItemName, IniFile)

        ' Redrawing comes last, so it runs only after the in-memory array and both files hold the
        ' new code.
        drawmenu()

        Exit Sub
SaveFailed:
        ' Closing number 1 here releases the handle if the failure came after FileOpen, so a later
        ' FileOpen on number 1 is not blocked. Err.Description gives the user the reason for the
        ' failure.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Follows the same steps as the handler above but stores icon code "11". The page-to-file
    ''' mapping and the 72-slot offset match across the three handlers, so each one addresses the
    ''' same slot for a given button.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        On Error GoTo SaveFailed
        Dim IniFile As String

        'determine page
        If currentpage = 1 Then IniFile = mainpath & "\page1.dat"
        If currentpage = 2 Then IniFile = mainpath & "\page2.dat"
        If currentpage = 3 Then IniFile = mainpath & "\page3.dat"
        If currentpage = 4 Then IniFile = mainpath & "\page4.dat"
        If currentpage = 5 Then IniFile = mainpath & "\page5.dat"
        If currentpage = 6 Then IniFile = mainpath & "\page6.dat"
        If currentpage = 7 Then IniFile = mainpath & "\page7.dat"
        If currentpage = 8 Then IniFile = mainpath & "\page8.dat"
        If currentpage = 9 Then IniFile = mainpath & "\page9.dat"
        If currentpage = 10 Then IniFile = mainpath & "\page10.dat"
        If currentpage = 11 Then IniFile = mainpath & "\page11.dat"
        If currentpage = 12 Then IniFile = mainpath & "\page12.dat"
        If currentpage = 13 Then IniFile = mainpath & "\page13.dat"
        If currentpage = 14 Then IniFile = mainpath & "\page14.dat"
        If currentpage = 15 Then IniFile = mainpath & "\page15.dat"
        If currentpage = 16 Then IniFile = mainpath & "\page16.dat"
        If currentpage = 17 Then IniFile = mainpath & "\page17.dat"
        If currentpage = 18 Then IniFile = mainpath & "\page18.dat"

        Dim mainint As Integer
        If currentpage = 1 Then mainint = 0
        If currentpage = 2 Then mainint = 72
        If currentpage = 3 Then mainint = 144
        If currentpage = 4 Then mainint = 216
        If currentpage = 5 Then mainint = 288
        If currentpage = 6 Then mainint = 360
        If currentpage = 7 Then mainint = 432
        If currentpage = 8 Then mainint = 504
        If currentpage = 9 Then mainint = 576
        If currentpage = 10 Then mainint = 648
        If currentpage = 11 Then mainint = 720
        If currentpage = 12 Then mainint = 792
        If currentpage = 13 Then mainint = 864
        If currentpage = 14 Then mainint = 936
        If currentpage = 15 Then mainint = 1008
        If currentpage = 16 Then mainint = 1080
        If currentpage = 17 Then mainint = 1152
        If currentpage = 18 Then mainint = 1224

        currentitem = editwhichbutton + mainint
        ' The array slot changes before icons.dat is written. If the write fails, memory already
        ' holds "11" while the files keep the old value.
        icons(currentitem) = "11"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        Dim newItemName As String = "11"
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", newItemName, IniFile)
        drawmenu()

        Exit Sub
SaveFailed:
        ' As above, the shared file number 1 is closed before the message so the next save can
        ' reopen it.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same flow, storing icon code "12". Only the literal written to icons and to the page file
    ''' differs from the two handlers above.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        On Error GoTo SaveFailed
        Dim IniFile As String

        'determine page
        If currentpage = 1 Then IniFile = mainpath & "\page1.dat"
        If currentpage = 2 Then IniFile = mainpath & "\page2.dat"
        If currentpage = 3 Then IniFile = mainpath & "\page3.dat"
        If currentpage = 4 Then IniFile = mainpath & "\page4.dat"
        If currentpage = 5 Then IniFile = mainpath & "\page5.dat"
        If currentpage = 6 Then IniFile = mainpath & "\page6.dat"
        If currentpage = 7 Then IniFile = mainpath & "\page7.dat"
        If currentpage = 8 Then IniFile = mainpath & "\page8.dat"
        If currentpage = 9 Then IniFile = mainpath & "\page9.dat"
        If currentpage = 10 Then IniFile = mainpath & "\page10.dat"
        If currentpage = 11 Then IniFile = mainpath & "\page11.dat"
        If currentpage = 12 Then IniFile = mainpath & "\page12.dat"
        If currentpage = 13 Then IniFile = mainpath & "\page13.dat"
        If currentpage = 14 Then IniFile = mainpath & "\page14.dat"
        If currentpage = 15 Then IniFile = mainpath & "\page15.dat"
        If currentpage = 16 Then IniFile = mainpath & "\page16.dat"
        If currentpage = 17 Then IniFile = mainpath & "\page17.dat"
        If currentpage = 18 Then IniFile = mainpath & "\page18.dat"

        Dim mainint As Integer
        If currentpage = 1 Then mainint = 0
        If currentpage = 2 Then mainint = 72
        If currentpage = 3 Then mainint = 144
        If currentpage = 4 Then mainint = 216
        If currentpage = 5 Then mainint = 288
        If currentpage = 6 Then mainint = 360
        If currentpage = 7 Then mainint = 432
        If currentpage = 8 Then mainint = 504
        If currentpage = 9 Then mainint = 576
        If currentpage = 10 Then mainint = 648
        If currentpage = 11 Then mainint = 720
        If currentpage = 12 Then mainint = 792
        If currentpage = 13 Then mainint = 864
        If currentpage = 14 Then mainint = 936
        If currentpage = 15 Then mainint = 1008
        If currentpage = 16 Then mainint = 1080
        If currentpage = 17 Then mainint = 1152
        If currentpage = 18 Then mainint = 1224

        currentitem = editwhichbutton + mainint
        icons(currentitem) = "12"
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default)
        FilePut(1, icons)
        FileClose(1)


        Dim newItemName As String = "12"
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", newItemName, IniFile)
        ' drawmenu is reached only when both writes succeed. On error, control jumps past it to
        ' SaveFailed, so the menu is not redrawn.
        drawmenu()

        Exit Sub
SaveFailed:
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

    Private Sub MicroChartItem1_Click(sender As Object, e As EventArgs) Handles MicroChart1.Click
        ' Errors raised by ShowProps are ignored, so a failing call shows no message and the
        ' handler simply returns.
        On Error Resume Next

        ' Always uses index 1 of spacedrives, whatever state the chart is in, and passes this
        ' form's window handle along with it.
        ShowProps(spacedrives(1), Me.Handle)

    End Sub

    Private Sub ButtonItem123_Click(sender As Object, e As EventArgs)

    End Sub
End Class
