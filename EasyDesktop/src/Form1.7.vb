' Handles the mouse, tray, timer and menu commands for the launcher form. The main jobs are
' dragging and right-clicking menu buttons 9 to 17, a hot-corner timer, zip backup and restore of
' the data folder, showing file properties and clearing a menu entry. Shared fields link these
' handlers. A right-click MouseUp stores the page-local button number in editwhichbutton before
' the context menu opens, and the properties and clear commands read it afterwards. Global slot
' numbers are the button number plus (currentpage − 1) × 72, which gives 18 pages and 1296 slots,
' the same numbering the menutitle and related arrays use.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Text
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Threading
Imports Telerik.WinControls.Zip


Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The backup command reuses this dialog and resets its file name, folder, filter and title
    ''' before each showing.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Starts a move drag whose data is the global slot number as a string, so a drop target can
    ''' tell which entry is being moved.
    ''' </summary>
    Private Sub button17_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button17.MouseDown
        'Drag and drop
        On Error Resume Next
        ' buttondown is called before DoEvents so the pressed look is painted before DoDragDrop,
        ' which does not return until the drag ends.
        buttondown(17)
        Application.DoEvents()
        'If the user clicks on a menu icon - this is the code that drops it onto the drop zone
        If e.Button = Windows.Forms.MouseButtons.Right Then 'exclude right click 
            ' Right presses start no drag, so the MouseUp handler can show the context menu
            ' instead.
            Exit Sub
        End If
        ' The chain gives currentplus = (currentpage − 1) × 72. A page outside 1 to 18 leaves it
        ' at 0, the same as page 1.
        Dim currentplus As Integer
        If currentpage = 1 Then currentplus = 0
        If currentpage = 2 Then currentplus = 72
        If currentpage = 3 Then currentplus = 144
        If currentpage = 4 Then currentplus = 216
        If currentpage = 5 Then currentplus = 288
        If currentpage = 6 Then currentplus = 360
        If currentpage = 7 Then currentplus = 432
        If currentpage = 8 Then currentplus = 504
        If currentpage = 9 Then currentplus = 576
        If currentpage = 10 Then currentplus = 648
        If currentpage = 11 Then currentplus = 720
        If currentpage = 12 Then currentplus = 792
        If currentpage = 13 Then currentplus = 864
        If currentpage = 14 Then currentplus = 936
        If currentpage = 15 Then currentplus = 1008
        If currentpage = 16 Then currentplus = 1080
        If currentpage = 17 Then currentplus = 1152
        If currentpage = 18 Then currentplus = 1224

        ' For example, page 3 gives 17 + 144 = 161, so the drag carries "161". The sum is never 0,
        ' so Format with "#" never yields an empty string.
        Me.button1.DoDragDrop(Format((17 + currentplus), "#"), System.Windows.Forms.DragDropEffects.Move)
    End Sub

    Private Sub button17_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button17.MouseLeave
        On Error Resume Next
        ' Restores the normal look when the pointer leaves, so a press that turns into a drag does
        ' not leave the button drawn as pressed.
        buttonup(17)
    End Sub

    Private Sub button17_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button17.MouseMove
        On Error Resume Next
        ' greetingbutton is assigned before greeting is called, so any use of it there refers to
        ' button 17.
        greetingbutton = 17
        greeting()

    End Sub

    Private Sub ButtonItem34_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    ''' <summary>
    ''' The same steps run for buttons 9 to 17, with only the number changing. Every release
    ''' restores the look, and only a right release records the button and may open the context menu
    ''' at the cursor in form client coordinates.
    ''' </summary>
    Private Sub button9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button9.MouseUp
        On Error Resume Next
        buttonup(9)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 9
            ' editwhichbutton keeps the page-local number (here 9, not the global slot), which the
            ' properties and clear commands later turn into a file section or a slot.
            editwhichbutton = 9
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            ' A checkpassword result of 2 or 3 suppresses the menu. Any other value lets it open.
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as button 9. Only 10 is stored in whichbutton and editwhichbutton.
    ''' </summary>
    Private Sub button10_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button10.MouseUp
        On Error Resume Next
        buttonup(10)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 10
            editwhichbutton = 10
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    Private Sub button11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button11.MouseUp
        On Error Resume Next
        buttonup(11)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 11
            editwhichbutton = 11
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    Private Sub button12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button12.MouseUp
        On Error Resume Next
        buttonup(12)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 12
            editwhichbutton = 12
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as button 9. Only 13 is stored as the button to edit.
    ''' </summary>
    Private Sub button13_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button13.MouseUp
        On Error Resume Next
        buttonup(13)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 13
            editwhichbutton = 13
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    Private Sub button14_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button14.MouseUp
        On Error Resume Next
        buttonup(14)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 14
            editwhichbutton = 14
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    Private Sub button15_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button15.MouseUp
        On Error Resume Next
        buttonup(15)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 15
            editwhichbutton = 15
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as button 9. Only 16 is stored as the button to edit.
    ''' </summary>
    Private Sub button16_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button16.MouseUp
        On Error Resume Next
        buttonup(16)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 16
            editwhichbutton = 16
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    ''' <summary>
    ''' Pairs with button17_MouseDown: a left release only restores the look, because the drag
    ''' already ran inside MouseDown.
    ''' </summary>
    Private Sub button17_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button17.MouseUp
        On Error Resume Next
        buttonup(17)
        Application.DoEvents()
        'If the button is right clicked, show context menu for the button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            whichbutton = 17
            editwhichbutton = 17
            Dim p As New Point
            p = PointToClient(MousePosition)
            Dim t As Integer
            t = checkpassword(whichbutton)
            If t = 3 Then Exit Sub
            If t = 2 Then Exit Sub
            Dim loc As New Point(p.X, p.Y)
            Me.ContextMenuStrip1.Show(Me, loc)
        End If
    End Sub

    Private Sub button1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Enter
    End Sub

    ''' <summary>
    ''' Acts as a one-shot delayed redraw. The timer turns itself off first, so each time it is
    ''' enabled leads to one drawmenu call, and it stays off even if drawmenu raises an error.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        drawmenu()
    End Sub

    Private Sub ButtonItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem20.Click

    End Sub

    Private Sub ButtonItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem31.Click
        On Error Resume Next
        ' In kiosk mode the about dialog is never shown.
        If kiosk = 1 Then Exit Sub
        about.Dispose()
        Dim result As Object = about.ShowDialog
    End Sub

    ''' <summary>
    ''' Backs up by zipping the whole mainpath folder into a file the user picks. The default name
    ''' ends in a day-month-four-digit-year pattern.
    ''' </summary>
    Private Sub ButtonItem113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem113.Click
        On Error Resume Next
        SaveFileDialog1.Dispose()
        SaveFileDialog1.FileName = "ed-backup-" & Date.Today.ToString("dd-MM-yyyy") & ".zip"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        SaveFileDialog1.Filter = "ZIP Files (*.zip)|*.zip|All files (*.*)|*.*"
        SaveFileDialog1.Title = "Save Backup As"
        Dim result As Object = SaveFileDialog1.ShowDialog
        ' Cancel or an empty name stops before any existing file is touched.
        If result = DialogResult.Cancel Then Exit Sub
        If SaveFileDialog1.FileName = "" Then Exit Sub
        Dim outputfilepath As String
        outputfilepath = SaveFileDialog1.FileName
        ' An existing file of the chosen name is deleted so the archive is written fresh. A failed
        ' delete is ignored here, and a problem it causes shows up in the zip step.
        File.Delete(outputfilepath)
        ' Only failures from the zip step from here on reach the error message. Earlier steps are
        ' still under Resume Next.
        On Error GoTo errorhandler
        ' True includes the base folder, so the archive root holds the data folder itself. Restore
        ' extracts into the ApplicationData folder and checks for EasyDesktop\settings.dat, so a
        ' backup restores as expected when mainpath's last folder is named EasyDesktop.
        Telerik.WinControls.Zip.Extensions.ZipFile.CreateFromDirectory(mainpath, outputfilepath, Telerik.WinControls.Zip.CompressionLevel.Optimal, True, Encoding.Default)
        MsgBox("Backup successfully created.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "EasyDesktop")
        Exit Sub
errorhandler:
        On Error Resume Next
        MsgBox("Backup file could not be created." & vbCr & vbCr & "Make sure that you are selecting a valid location.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "EasyDesktop")
    End Sub

    ''' <summary>
    ''' Restores by moving the live EasyDesktop folder aside to EasyDesktop-hold, extracting the
    ''' chosen zip into ApplicationData, and keeping the result only if settings.dat then exists.
    ''' Otherwise the held folder is moved back.
    ''' </summary>
    Private Sub ButtonItem112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem112.Click
        'Restore from backup
        On Error Resume Next
        On Error Resume Next
        OpenFileDialog1.Dispose()
        OpenFileDialog1.Filter = "ZIP Files (*.zip)|*.zip|All files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        OpenFileDialog1.Title = "Select Backup File"
        Dim result As Object = OpenFileDialog1.ShowDialog
        If result = DialogResult.Cancel Then Exit Sub
        If OpenFileDialog1.FileName = "" Then Exit Sub
        Dim answ As Integer
        answ = MsgBox("The restore process will replace all menu pages and settings with data from the backup." & vbCr & vbCr & "Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "EasyDesktop")
        ' MsgBox returns a MsgBoxResult, and No has the value 7 in both that enum and
        ' DialogResult, so this test matches a No answer.
        If answ = DialogResult.No Then Exit Sub
        Dim stringFolder As String
        Dim stringFolder2 As String
        stringFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        stringFolder2 = stringFolder 'Use this to restore files back in case of an error
        ' The trailing backslash is added only to stringFolder2, which is used for joining paths.
        ' Extraction uses the plain stringFolder.
        If Microsoft.VisualBasic.Right(stringFolder2, 1) <> "\" Then
            stringFolder2 = stringFolder2 & "\"
        End If
        ' Any leftover hold folder is removed first because Directory.Move fails when the target
        ' exists. When there is none, the error is ignored.
        Directory.Delete(stringFolder2 & "EasyDesktop-hold", True)
        Directory.Move(stringFolder2 & "EasyDesktop", stringFolder2 & "EasyDesktop-hold")
        ' From here, an extraction error jumps to handleerror and then to the rollback.
        On Error GoTo handleerror
        Telerik.WinControls.Zip.Extensions.ZipFile.ExtractToDirectory(OpenFileDialog1.FileName, stringFolder, Encoding.Default)
        On Error Resume Next
        ' Success means settings.dat exists after extraction. An archive that extracts but lacks
        ' that file is rolled back the same way as a failed one.
        If File.Exists(stringFolder2 & "EasyDesktop\settings.dat") Then
            Directory.Delete(stringFolder2 & "EasyDesktop-hold", True)
            MsgBox("Backup successfully restored." & vbCr & vbCr & "EasyDesktop will now close so that the restored data can take effect.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "EasyDesktop")
            ' The form closes right after a good restore so the restored files are read at the
            ' next start rather than mixed with data already in memory.
            Me.Close()
            Exit Sub
        Else
            GoTo restorefiles
        End If
handleerror:
        ' Resume, rather than GoTo, leaves error-handling mode, so the rollback's own On Error
        ' Resume Next takes effect.
        Resume restorefiles
restorefiles:
        'Restore old files in case of an error
        On Error Resume Next
        ' The partly or wrongly extracted folder is removed before the held copy is moved back,
        ' because the move needs the name to be free.
        Directory.Delete(stringFolder2 & "EasyDesktop", True)
        Directory.Move(stringFolder2 & "EasyDesktop-hold", stringFolder2 & "EasyDesktop")
        MsgBox("Data could Not be restored." & vbCr & vbCr & "Please make sure that you are selecting a valid backup file.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "EasyDesktop")
    End Sub

    ''' <summary>
    ''' Reads the commandline value stored for the edited button in the current page's file and
    ''' opens the shell properties sheet for it.
    ''' </summary>
    Private Sub FilePropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePropertiesToolStripMenuItem.Click
        On Error Resume Next
        'Show file properties
        Dim tempa As String
        ' A page outside 1 to 18 leaves tempa unset.
        If currentpage = 1 Then tempa = mainpath & "\page1.dat"
        If currentpage = 2 Then tempa = mainpath & "\page2.dat"
        If currentpage = 3 Then tempa = mainpath & "\page3.dat"
        If currentpage = 4 Then tempa = mainpath & "\page4.dat"
        If currentpage = 5 Then tempa = mainpath & "\page5.dat"
        If currentpage = 6 Then tempa = mainpath & "\page6.dat"
        If currentpage = 7 Then tempa = mainpath & "\page7.dat"
        If currentpage = 8 Then tempa = mainpath & "\page8.dat"
        If currentpage = 9 Then tempa = mainpath & "\page9.dat"
        If currentpage = 10 Then tempa = mainpath & "\page10.dat"
        If currentpage = 11 Then tempa = mainpath & "\page11.dat"
        If currentpage = 12 Then tempa = mainpath & "\page12.dat"
        If currentpage = 13 Then tempa = mainpath & "\page13.dat"
        If currentpage = 14 Then tempa = mainpath & "\page14.dat"
        If currentpage = 15 Then tempa = mainpath & "\page15.dat"
        If currentpage = 16 Then tempa = mainpath & "\page16.dat"
        If currentpage = 17 Then tempa = mainpath & "\page17.dat"
        If currentpage = 18 Then tempa = mainpath & "\page18.dat"
        Dim rString As String
        Dim lSize As Object
        ' The 1024-space buffer receives the value. GetPrivateProfileString returns the number of
        ' characters copied, and Left trims to that count.
        rString = Space(1024)
        ' The section is the page-local button number, for example "9", not the global slot.
        lSize = GetPrivateProfileString(Format(editwhichbutton, "#"), "commandline", "", rString, 1024, tempa)

        ' A missing key returns the empty default and a length of 0, so nothing is shown.
        If Strings.Left(rString, lSize) = "" Then Exit Sub
        ShowProps(Strings.Left(rString, lSize), Handle)
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        'Show context menu if the system tray icon is right clicked
        On Error Resume Next
        ' There is no button check, so a left or right click on the tray icon opens the popup 150
        ' pixels left of and 20 pixels above the cursor.
        Dim p As New Point
        p = MousePosition
        p.Y = p.Y - 20
        p.X = p.X - 150
        PopupMenu1.ShowPopup(p)
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown

    End Sub

    Private Sub NotifyIcon1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove

    End Sub

    ''' <summary>
    ''' Runs on every tick with no error trap. It first records the last foreground window whose
    ''' title has at least two characters, then handles the top-left hot corner according to
    ''' cornermode.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim w As IntPtr = GetForegroundWindow()

        If GetWindowTextLength(w) >= 2 Then lasthwnd2 = w

        Dim poi As Point
        Dim ev As System.EventArgs
        If cornermode <> "Disabled" Then
            GetCursorPos(poi)
            ' Only X and Y below 4 count as the corner, so pixels 0 to 3 qualify, and so does any
            ' negative X or Y on a monitor left of or above the primary one.
            If poi.X < 4 And poi.Y < 4 Then
                cornercounter = cornercounter + 1
                ' The pointer must stay in the corner on consecutive ticks. With a cornerdelay of
                ' 5, the action fires on the sixth tick.
                If cornercounter > cornerdelay Then
                    cornercounter = 0
                    ' The cursor is moved to the centre of the primary screen, for example 960,540
                    ' on a 1920 × 1080 screen, so the corner is not re-entered at once.
                    poi.X = Int(Screen.PrimaryScreen.Bounds.Width / 2)
                    poi.Y = Int(Screen.PrimaryScreen.Bounds.Height / 2)
                    Cursor.Position = poi
                    Application.DoEvents()
                    cornercounter = 0
                    If cornermode = "Lock computer" Then
                        ' Calls the lock handler directly with vbNull as the sender. ev is never
                        ' assigned, so the handler receives Nothing as e.
                        ButtonItem22_Click(vbNull, ev)
                        cornercounter = 0
                        Exit Sub
                    End If
                    If cornermode = "Activate screen saver" Then
                        ButtonItem118_Click(vbNull, ev)
                        cornercounter = 0
                        Exit Sub
                    End If
                    ' When another window is in front, the code attaches this thread's input to
                    ' the foreground window's thread around SetForegroundWindow, because Windows
                    ' refuses foreground changes from a thread without input focus. If the form is
                    ' already in front, nothing happens and the later checks run.
                    If cornermode = "EasyDesktop to front" Then
                        Dim h3 As IntPtr = Me.Handle
                        If h3 <> GetForegroundWindow() Then
                            'see if it's not minimized
                            Dim ThreadID1 As Long
                            Dim ThreadID2 As Long
                            ThreadID1 = GetWindowThreadProcessId(GetForegroundWindow, 1)
                            ThreadID2 = GetWindowThreadProcessId(h3, 1)
                            If ThreadID1 <> ThreadID2 Then
                                AttachThreadInput(ThreadID1, ThreadID2, True)
                                Dim success2 As Long = SetForegroundWindow(h3)
                                AttachThreadInput(ThreadID1, ThreadID2, False)
                            Else
                                Dim success2 As Long = SetForegroundWindow(h3)
                            End If
                            ' A minimised window is restored. Otherwise it is just shown, and then
                            ' made foreground again.
                            If (IsIconic(h3)) Then
                                ShowWindow(h3, SW_RESTORE)
                            Else
                                ShowWindow(h3, SW_SHOW)
                            End If
                            SetForegroundWindow(h3)
                            cornercounter = 0
                            Exit Sub
                        End If
                    End If
                    If cornermode = "Switch applications" Then
                        ' On Windows 10 the code synthesises Win+Tab: both keys go down, then come
                        ' up in reverse order.
                        If iswindows10 = 1 Then
                            ' Sends Win+Tab.
                            keybd_event(VK_LWIN, 0, 0, 0)
                            keybd_event(VK_TAB, 0, 0, 0)
                            keybd_event(VK_TAB, 0, KEYEVENTF_KEYUP, 0)
                            keybd_event(VK_LWIN, 0, KEYEVENTF_KEYUP, 0)
                            Exit Sub
                        Else
                            ' On other systems it starts Explorer with the shell: argument given
                            ' here instead of sending keys.
                            Dim myproc As New System.Diagnostics.Process
                            myproc.StartInfo.UseShellExecute = True
                            myproc.StartInfo.Arguments = "shell:::{3080F90E-D7AD-11D9-BD98-0000947B0257}"
                            myproc.StartInfo.FileName = "explorer.exe"
                            myproc.Start()
                            cornercounter = 0
                            Exit Sub
                        End If
                    End If
                    If cornermode = "Show desktop" Then
                        ShowDesktop()
                        cornercounter = 0
                        Exit Sub
                    End If
                End If
            Else
                ' Leaving the corner resets the count, so only an unbroken run of ticks triggers
                ' an action.
                cornercounter = 0
            End If
        End If

    End Sub

    Private Sub ButtonItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem19.Click
        On Error Resume Next
        ' When locked is 1, the web page is not opened.
        If locked = 1 Then Exit Sub
        Dim pp As New System.Diagnostics.Process()
        With pp
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = ""
            .StartInfo.FileName = "https://www.vendor.example"
            .Start()
        End With
    End Sub

    ''' <summary>
    ''' Clears the edited button's slot. If the user agrees, the entries below it shift up one slot.
    ''' Then all arrays are saved and the menu is redrawn.
    ''' </summary>
    Private Sub ClearDeleteButtonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearDeleteButtonToolStripMenuItem.Click
        On Error Resume Next
        Dim tempa As String
        If currentpage = 1 Then tempa = mainpath & "\page1.dat"
        If currentpage = 2 Then tempa = mainpath & "\page2.dat"
        If currentpage = 3 Then tempa = mainpath & "\page3.dat"
        If currentpage = 4 Then tempa = mainpath & "\page4.dat"
        If currentpage = 5 Then tempa = mainpath & "\page5.dat"
        If currentpage = 6 Then tempa = mainpath & "\page6.dat"
        If currentpage = 7 Then tempa = mainpath & "\page7.dat"
        If currentpage = 8 Then tempa = mainpath & "\page8.dat"
        If currentpage = 9 Then tempa = mainpath & "\page9.dat"
        If currentpage = 10 Then tempa = mainpath & "\page10.dat"
        If currentpage = 11 Then tempa = mainpath & "\page11.dat"
        If currentpage = 12 Then tempa = mainpath & "\page12.dat"
        If currentpage = 13 Then tempa = mainpath & "\page13.dat"
        If currentpage = 14 Then tempa = mainpath & "\page14.dat"
        If currentpage = 15 Then tempa = mainpath & "\page15.dat"
        If currentpage = 16 Then tempa = mainpath & "\page16.dat"
        If currentpage = 17 Then tempa = mainpath & "\page17.dat"
        If currentpage = 18 Then tempa = mainpath & "\page18.dat"
        Dim currentplus As Integer
        If currentpage = 1 Then currentplus = 0
        If currentpage = 2 Then currentplus = 72
        If currentpage = 3 Then currentplus = 144
        If currentpage = 4 Then currentplus = 216
        If currentpage = 5 Then currentplus = 288
        If currentpage = 6 Then currentplus = 360
        If currentpage = 7 Then currentplus = 432
        If currentpage = 8 Then currentplus = 504
        If currentpage = 9 Then currentplus = 576
        If currentpage = 10 Then currentplus = 648
        If currentpage = 11 Then currentplus = 720
        If currentpage = 12 Then currentplus = 792
        If currentpage = 13 Then currentplus = 864
        If currentpage = 14 Then currentplus = 936
        If currentpage = 15 Then currentplus = 1008
        If currentpage = 16 Then currentplus = 1080
        If currentpage = 17 Then currentplus = 1152
        If currentpage = 18 Then currentplus = 1224
        ' For example, page 2, button 5 gives 5 + 72 = 77.
        currentitem = editwhichbutton + currentplus
        Dim answ As Integer
        ' Slot 1296 is the last of 18 × 72, so there is nothing to shift. Setting answ to 7, the
        ' No value, forces a plain clear without asking.
        If currentitem = 1296 Then
            answ = 7
        Else
            ' The question is asked only when the next slot has a title. Yes (6) shifts and No (7)
            ' clears just this slot. When the next slot is empty, answ stays 0 and a plain clear
            ' follows.
            If menutitle(currentitem + 1) <> "" Then
                answ = MsgBox("Move buttons underneath up?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "EasyDesktop")
                If answ = MsgBoxResult.Cancel Then Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim lastitem As Integer
        If answ = 7 Or menutitle(currentitem + 1) = "" Then
            clearitem(currentitem)
        Else 'move menu items up
            ' sorting stays 1 through the shift and the redraw, and is reset only after drawmenu.
            sorting = 1
            ' Finds the last entry that has to move. The scan starts two past the cleared slot and
            ' stops at the first empty title, so lastitem ends two below that gap. Example:
            ' clearing 10 with titles up to 14 and 15 empty gives lastitem 13. Entries 11 to 14
            ' then move to 10 to 13, and 14 is cleared. With no gap up to 1296, 1296 moves to
            ' 1295 and is cleared.
            lastitem = 1295
            For loopedback As Integer = (currentitem + 2) To (1296)
                If menutitle(loopedback) = "" Then
                    lastitem = loopedback - 2
                    Exit For
                End If
            Next loopedback
            createcache = 1
            ' Each pass copies slot looped + 1 onto looped through the dropsource and droptarget2
            ' fields that dropmenuitem reads. Going upward means each source is read before it is
            ' overwritten.
            For looped As Integer = currentitem To lastitem
                dropsource = looped + 1
                droptarget2 = looped
                dropmenuitem()
            Next looped
            ' The old last entry now also sits one slot higher, so its original slot is cleared to
            ' remove the duplicate.
            clearitem(lastitem + 1)
        End If
        ' After any clear or shift, all eight arrays are written back to their files, so every
        ' file agrees with the redrawn menu. File number 1 is closed before it is reopened for the
        ' next file.
        FileOpen(1, mainpath & "\title.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, menutitle, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\startups.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, startups, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, icons, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\color.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, menubackcolor, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, menutextcolor, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\center.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, menucenter, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\desc.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, descriptions, , False, False)
        FileClose(1)
        FileOpen(1, mainpath & "\hide.dat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        FilePut(1, menuhide, , False, False)
        FileClose(1)
        ' The redraw follows the file writes, so what is drawn matches what was saved.
        drawmenu()
        sorting = 0
        ' Under Resume Next this line still runs after any error above, so the wait cursor does
        ' not stay on.
        Me.Cursor = Cursors.Default
    End Sub
End Class
