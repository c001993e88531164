' Drives several menu and drag behaviours on the main form. Buttons 61 to 72 pick their own cursor
' while dragged, and one item starts a separate program after a short wait. A popup menu shows a
' hidden item only while Shift is held; that item rebuilds the cache, saves the menu arrays to
' .dat files and redraws. Three context items set the icon type ("0", "1" or "2") of the button
' being edited. Each of those writes the value to the shared icons array, to icons.dat and to the
' current page's file, then calls drawmenu so the screen matches what was saved.
Imports bcTrialVersion.NET
Imports DevExpress
Imports DevExpress.XtraTabbedMdi
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevComponents.DotNetBar
Imports DevExpress.XtraBars.Docking
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' While button61 is being dragged, the cursor shows the kind of drop the current target
    ''' accepts. Move shows dragcursor, no drop shows the No cursor, and anything else shows the
    ''' arrow. Buttons 62 to 72 below use the same rules.
    ''' </summary>
    Private Sub button61_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button61.GiveFeedback
        ' Any runtime error is skipped and the next statement runs, so a cursor problem never
        ' interrupts the drag.
        On Error Resume Next
        ' When the left button is not held, the handler returns before UseDefaultCursors is
        ' cleared, so the system keeps its own drag cursors for that event.
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        ' Without this, the system would replace the cursor set below with its default drag
        ' cursor.
        e.UseDefaultCursors = False
        ' Effect holds flags, so Move is tested with a mask while None is compared exactly. For
        ' example, Copy Or Move shows dragcursor, Copy alone shows the arrow, and None shows the
        ' No cursor.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button62.
    ''' </summary>
    Private Sub button62_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button62.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button63.
    ''' </summary>
    Private Sub button63_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button63.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button64.
    ''' </summary>
    Private Sub button64_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button64.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button65.
    ''' </summary>
    Private Sub button65_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button65.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button66.
    ''' </summary>
    Private Sub button66_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button66.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button67.
    ''' </summary>
    Private Sub button67_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button67.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button68.
    ''' </summary>
    Private Sub button68_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button68.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button69.
    ''' </summary>
    Private Sub button69_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button69.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button70.
    ''' </summary>
    Private Sub button70_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button70.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button71.
    ''' </summary>
    Private Sub button71_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button71.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same cursor rules as button61, applied to drags of button72.
    ''' </summary>
    Private Sub button72_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles button72.GiveFeedback
        On Error Resume Next
        If Not Control.MouseButtons.HasFlag(MouseButtons.Left) Then Return
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Waits about a second while still pumping window messages, then starts n.exe from mainpath2
    ''' with the argument "screensaver". Nothing happens when kiosk is 1.
    ''' </summary>
    Private Sub ButtonItem118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem118.Click
        On Error Resume Next
        If kiosk = 1 Then Return
        Application.DoEvents()
        Dim secondsToWait As Integer = 1
        ' Only the seconds field of the clock is kept (0 to 59), so the wait can be shorter than a
        ' full second.
        Dim t As Long = DateTime.Now.Second
        ' This loop keeps checking the clock while DoEvents keeps the form painting and
        ' responding.
        Do
            Application.DoEvents()
        Loop Until DateTime.Now.Second >= t + secondsToWait Or DateTime.Now.Second < t
        Dim p As Process
        p = New Process
        With p
            ' Shell execution lets the system start the program from its full path.
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = "screensaver"
            .StartInfo.FileName = mainpath2 & "\n.exe"
            .Start()
        End With

    End Sub

    Private Sub ButtonItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.Click
    End Sub

    ''' <summary>
    ''' Hides ButtonItem122 every time the popup closes, so the item must be unlocked again on each
    ''' open.
    ''' </summary>
    Private Sub ButtonItem17_PopupClose(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.PopupClose
        On Error Resume Next
        ButtonItem122.Visible = False
    End Sub

    ''' <summary>
    ''' ButtonItem122 appears only when locked is not 1 and ShiftDown returns True at the moment the
    ''' popup opens. The close handler above hides it again.
    ''' </summary>
    Private Sub ButtonItem17_PopupOpen(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.PopupOpenEventArgs) Handles ButtonItem17.PopupOpen
        On Error Resume Next
        If locked = 1 Then Return
        If ShiftDown() = True Then ButtonItem122.Visible = True
    End Sub
    Private Sub ButtonItem17_PopupShowing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem17.PopupShowing

    End Sub
    ''' <summary>
    ''' Rebuilds the cache, writes each menu array to its own binary file under mainpath, then
    ''' redraws the menu from those arrays. It is Public, so code outside the form can run the same
    ''' save. The wait cursor stays on until the redraw has finished.
    ''' </summary>
    Public Sub ButtonItem122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem122.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        rebuildcache()
        ' Clears any error left by rebuildcache, so the message below reflects only the file
        ' writes.
        Err.Clear()
        ' Every file uses file number 1, so each FileClose must run before the next FileOpen can
        ' reuse that number.
        FileOpen(1, mainpath & "\" & "title.dat", OpenMode.Binary)
        ' FilePut in binary mode writes the array's contents as they are, and the files are later
        ' read back in the same layout.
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
        ' With Resume Next in effect, a failed open or write does not stop the remaining files.
        ' Err keeps the error, so one check after all eight writes shows the message if any of
        ' them failed.
        If Err.Number <> 0 Then MessageBox.Show("Some menu settings could not be saved.")
        ' The redraw runs even when some saves failed, so the screen shows the arrays in memory,
        ' not what reached disk.
        drawmenu()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Sets the icon type of the button being edited to "0" and saves it to two places: the global
    ''' icons array with icons.dat, and the page file's entry for that button. Any error jumps to
    ''' SaveFailed.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        On Error GoTo SaveFailed
        Dim iniFilename As String
        ' Each page from 1 to 18 has its own file under mainpath. Only those values are mapped
        ' here.
        If currentpage = 1 Then iniFilename = mainpath & "\" & "page1.dat"
        If currentpage = 2 Then iniFilename = mainpath & "\" & "page2.dat"
        If currentpage = 3 Then iniFilename = mainpath & "\" & "page3.dat"
        If currentpage = 4 Then iniFilename = mainpath & "\" & "page4.dat"
        If currentpage = 5 Then iniFilename = mainpath & "\" & "page5.dat"
        If currentpage = 6 Then iniFilename = mainpath & "\" & "page6.dat"
        If currentpage = 7 Then iniFilename = mainpath & "\" & "page7.dat"
        If currentpage = 8 Then iniFilename = mainpath & "\" & "page8.dat"
        If currentpage = 9 Then iniFilename = mainpath & "\" & "page9.dat"
        If currentpage = 10 Then iniFilename = mainpath & "\" & "page10.dat"
        If currentpage = 11 Then iniFilename = mainpath & "\" & "page11.dat"
        If currentpage = 12 Then iniFilename = mainpath & "\" & "page12.dat"
        If currentpage = 13 Then iniFilename = mainpath & "\" & "page13.dat"
        If currentpage = 14 Then iniFilename = mainpath & "\" & "page14.dat"
        If currentpage = 15 Then iniFilename = mainpath & "\" & "page15.dat"
        If currentpage = 16 Then iniFilename = mainpath & "\" & "page16.dat"
        If currentpage = 17 Then iniFilename = mainpath & "\" & "page17.dat"
        If currentpage = 18 Then iniFilename = mainpath & "\" & "page18.dat"

        Dim holdrow As Integer
        ' Each page holds 72 slots, so the offset is (currentpage - 1) * 72. For example, page 3
        ' gives 144, and button 5 on page 3 gives currentitem 149.
        If currentpage = 1 Then holdrow = 0
        If currentpage = 2 Then holdrow = 72
        If currentpage = 3 Then holdrow = 144
        If currentpage = 4 Then holdrow = 216
        If currentpage = 5 Then holdrow = 288
        If currentpage = 6 Then holdrow = 360
        If currentpage = 7 Then holdrow = 432
        If currentpage = 8 Then holdrow = 504
        If currentpage = 9 Then holdrow = 576
        If currentpage = 10 Then holdrow = 648
        If currentpage = 11 Then holdrow = 720
        If currentpage = 12 Then holdrow = 792
        If currentpage = 13 Then holdrow = 864
        If currentpage = 14 Then holdrow = 936
        If currentpage = 15 Then holdrow = 1008
        If currentpage = 16 Then holdrow = 1080
        If currentpage = 17 Then holdrow = 1152
        If currentpage = 18 Then holdrow = 1224
        ' currentitem is a form-level value, so other code can read it after this handler has run.
        currentitem = editwhichbutton + holdrow
        icons(currentitem) = "0"

        ' The whole icons array is rewritten, not just the changed slot.
        FileOpen(1, mainpath & "\" & "icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)

        ' The page file is keyed by the button number within the page (editwhichbutton), while the
        ' array uses the global index. Both must hold the same value for the button to look the
        ' same on either path.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "0", iniFilename)
        ' Redraws the menu so the new icon shows straight away.
        drawmenu()
        ' Stops the success path from falling into the error handler below.
        Exit Sub
SaveFailed:
        ' Closes file number 1 in case the error happened while icons.dat was open, so later saves
        ' can use that number again.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
    End Sub
    ''' <summary>
    ''' Same steps as the handler above, but sets the icon type to "1".
    ''' </summary>
    Private Sub FolderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FolderToolStripMenuItem.Click
        On Error GoTo SaveFailed
        Dim iniFilename As String
        ' The page-to-file mapping covers pages 1 to 18, as above.
        If currentpage = 1 Then iniFilename = mainpath & "\" & "page1.dat"
        If currentpage = 2 Then iniFilename = mainpath & "\" & "page2.dat"
        If currentpage = 3 Then iniFilename = mainpath & "\" & "page3.dat"
        If currentpage = 4 Then iniFilename = mainpath & "\" & "page4.dat"
        If currentpage = 5 Then iniFilename = mainpath & "\" & "page5.dat"
        If currentpage = 6 Then iniFilename = mainpath & "\" & "page6.dat"
        If currentpage = 7 Then iniFilename = mainpath & "\" & "page7.dat"
        If currentpage = 8 Then iniFilename = mainpath & "\" & "page8.dat"
        If currentpage = 9 Then iniFilename = mainpath & "\" & "page9.dat"
        If currentpage = 10 Then iniFilename = mainpath & "\" & "page10.dat"
        If currentpage = 11 Then iniFilename = mainpath & "\" & "page11.dat"
        If currentpage = 12 Then iniFilename = mainpath & "\" & "page12.dat"
        If currentpage = 13 Then iniFilename = mainpath & "\" & "page13.dat"
        If currentpage = 14 Then iniFilename = mainpath & "\" & "page14.dat"
        If currentpage = 15 Then iniFilename = mainpath & "\" & "page15.dat"
        If currentpage = 16 Then iniFilename = mainpath & "\" & "page16.dat"
        If currentpage = 17 Then iniFilename = mainpath & "\" & "page17.dat"
        If currentpage = 18 Then iniFilename = mainpath & "\" & "page18.dat"

        Dim holdrow As Integer
        ' The same 72-slot offset per page as above.
        If currentpage = 1 Then holdrow = 0
        If currentpage = 2 Then holdrow = 72
        If currentpage = 3 Then holdrow = 144
        If currentpage = 4 Then holdrow = 216
        If currentpage = 5 Then holdrow = 288
        If currentpage = 6 Then holdrow = 360
        If currentpage = 7 Then holdrow = 432
        If currentpage = 8 Then holdrow = 504
        If currentpage = 9 Then holdrow = 576
        If currentpage = 10 Then holdrow = 648
        If currentpage = 11 Then holdrow = 720
        If currentpage = 12 Then holdrow = 792
        If currentpage = 13 Then holdrow = 864
        If currentpage = 14 Then holdrow = 936
        If currentpage = 15 Then holdrow = 1008
        If currentpage = 16 Then holdrow = 1080
        If currentpage = 17 Then holdrow = 1152
        If currentpage = 18 Then holdrow = 1224
        currentitem = editwhichbutton + holdrow
        ' This must match the value written to the page file below.
        icons(currentitem) = "1"

        ' Writes the full icons array to disk, including the slot just changed.
        FileOpen(1, mainpath & "\" & "icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)

        ' Stores the same "1" under the button's own section number in the page file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "1", iniFilename)
        ' Redraws the menu so the new icon shows straight away.
        drawmenu()
        Exit Sub
SaveFailed:
        ' Frees file number 1 if the failure happened while icons.dat was open.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub
    ''' <summary>
    ''' Same steps as the two handlers above, but sets the icon type to "2".
    ''' </summary>
    Private Sub GLobeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GLobeToolStripMenuItem.Click
        On Error GoTo SaveFailed
        Dim iniFilename As String
        ' The page-to-file mapping covers pages 1 to 18, as above.
        If currentpage = 1 Then iniFilename = mainpath & "\" & "page1.dat"
        If currentpage = 2 Then iniFilename = mainpath & "\" & "page2.dat"
        If currentpage = 3 Then iniFilename = mainpath & "\" & "page3.dat"
        If currentpage = 4 Then iniFilename = mainpath & "\" & "page4.dat"
        If currentpage = 5 Then iniFilename = mainpath & "\" & "page5.dat"
        If currentpage = 6 Then iniFilename = mainpath & "\" & "page6.dat"
        If currentpage = 7 Then iniFilename = mainpath & "\" & "page7.dat"
        If currentpage = 8 Then iniFilename = mainpath & "\" & "page8.dat"
        If currentpage = 9 Then iniFilename = mainpath & "\" & "page9.dat"
        If currentpage = 10 Then iniFilename = mainpath & "\" & "page10.dat"
        If currentpage = 11 Then iniFilename = mainpath & "\" & "page11.dat"
        If currentpage = 12 Then iniFilename = mainpath & "\" & "page12.dat"
        If currentpage = 13 Then iniFilename = mainpath & "\" & "page13.dat"
        If currentpage = 14 Then iniFilename = mainpath & "\" & "page14.dat"
        If currentpage = 15 Then iniFilename = mainpath & "\" & "page15.dat"
        If currentpage = 16 Then iniFilename = mainpath & "\" & "page16.dat"
        If currentpage = 17 Then iniFilename = mainpath & "\" & "page17.dat"
        If currentpage = 18 Then iniFilename = mainpath & "\" & "page18.dat"

        Dim holdrow As Integer
        ' The same 72-slot offset per page. For example, page 18 starts at 1224.
        If currentpage = 1 Then holdrow = 0
        If currentpage = 2 Then holdrow = 72
        If currentpage = 3 Then holdrow = 144
        If currentpage = 4 Then holdrow = 216
        If currentpage = 5 Then holdrow = 288
        If currentpage = 6 Then holdrow = 360
        If currentpage = 7 Then holdrow = 432
        If currentpage = 8 Then holdrow = 504
        If currentpage = 9 Then holdrow = 576
        If currentpage = 10 Then holdrow = 648
        If currentpage = 11 Then holdrow = 720
        If currentpage = 12 Then holdrow = 792
        If currentpage = 13 Then holdrow = 864
        If currentpage = 14 Then holdrow = 936
        If currentpage = 15 Then holdrow = 1008
        If currentpage = 16 Then holdrow = 1080
        If currentpage = 17 Then holdrow = 1152
        If currentpage = 18 Then holdrow = 1224
        currentitem = editwhichbutton + holdrow
        ' This must match the value written to the page file below.
        icons(currentitem) = "2"
        ' Writes the full icons array to disk, including the slot just changed.
        FileOpen(1, mainpath & "\" & "icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)

        ' Stores the same "2" under the button's own section number in the page file.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "2", iniFilename)
        ' Redraws the menu so the new icon shows straight away.
        drawmenu()
        Exit Sub
SaveFailed:
        ' Frees file number 1 if the failure happened while icons.dat was open.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub
End Class
