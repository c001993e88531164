' Handles mouse, drag-and-drop and context-menu events for launcher buttons 1 and 72, plus
' button-colour editing, mouse-wheel paging, and layout of the button panel when the form is
' resized. Each button is identified by a global item number: its on-page number plus 72 for every
' page before the current one, so button 72 on page 18 is item 1296. A press on a button starts a
' drag whose text payload is that number, and the drop handler either launches the item or moves
' it. A right-click records the button in whichbutton and editwhichbutton before showing
' ContextMenuStrip1, and the colour menu item reads editwhichbutton later. State such as
' currentpage, the menubackcolor array and the page .dat files is shared with the rest of the
' form.
Imports DevComponents.DotNetBar
Imports bcTrialVersion.NET.bcTrialVersion
Imports Microsoft.WindowsAPICodePack.Shell
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Threading.Thread

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning CS0169 ' 사용되지 않은 프라이빗 필드에 간접 참조가 있습니다.
    ''' <summary>
    ''' Assigned from the drop data just before dofiledrop is called, so it holds the shell items of
    ''' the most recent file drop onto a button.
    ''' </summary>
    Private ShellObj As ShellObjectCollection
#Enable Warning CS0169 ' 사용되지 않은 프라이빗 필드에 간접 참조가 있습니다.
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
    ''' <summary>
    ''' Colour picker used by the button-colour menu item: it is preset with the item's stored
    ''' colour and read back after the dialog closes.
    ''' </summary>
    Private color2 As RadColorDialogForm
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가

#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning CS0649 ' Warning CS0649 '<variable>'는 항상 기본값으로 유지됩니다.
#Enable Warning CS0649 ' Warning CS0649 '<variable>'는 항상 기본값으로 유지됩니다.
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가
#Disable Warning IDE0044 ' 진단도구 권고 사항 추가
#Enable Warning IDE0044 ' 진단도구 권고 사항 추가

    ''' <summary>
    ''' Text drags carry a button's item number and get Move. Drags in the "Shell IDList Array"
    ''' format come from shell items and get whatever effect the source allows. Any other data
    ''' leaves the effect at None, so no drop follows.
    ''' </summary>
    Private Sub button1_DragEnter(sender As Object, e As DragEventArgs) Handles button1.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        Else
            If e.Data.GetDataPresent("Shell IDList Array") Then
                e.Effect = e.AllowedEffect
            End If
        End If
    End Sub
    Private Sub button1_DragOver(sender As Object, e As DragEventArgs) Handles button1.DragOver

    End Sub
    ''' <summary>
    ''' Records which button the pointer is over in greetingbutton before greeting runs.
    ''' </summary>
    Private Sub button1_MouseMove(sender As Object, e As MouseEventArgs) Handles button1.MouseMove
        On Error Resume Next
        greetingbutton = 1
        Call greeting()
    End Sub
    ''' <summary>
    ''' Calls buttonup first, and DoEvents lets pending messages run before the right-click logic.
    ''' </summary>
    Private Sub button1_MouseUp(sender As Object, e As MouseEventArgs) Handles button1.MouseUp
        On Error Resume Next
        buttonup(1)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            ' editwhichbutton is the value ButtonColorToolStripMenuItem_Click reads later to work
            ' out which item to recolour, so it must be set before the menu opens.
            whichbutton = 1
            editwhichbutton = 1
            ' ContextMenuStrip1.Show(Me, point) takes coordinates relative to the form, so the
            ' screen cursor position is converted to client coordinates first.
            Dim p As Point = Me.PointToClient(Control.MousePosition())
            ' A checkpassword result of 2 or 3 ends the handler without opening the menu. Any
            ' other result lets the menu show.
            Dim checkpass As Integer = checkpassword(whichbutton)
            If checkpass = 3 Then
                Exit Sub
            End If
            If checkpass = 2 Then
                Exit Sub
            End If
            Dim xypoint As Drawing.Point
            xypoint = New Drawing.Point(p.X, p.Y)
            ContextMenuStrip1.Show(Me, xypoint)
        End If
    End Sub


    Private Sub button72_Click(sender As Object, e As EventArgs) Handles button72.Click
    End Sub
    ''' <summary>
    ''' Any runtime error jumps to the empty DropFailed label, so a failed drop ends silently with
    ''' no partial cleanup.
    ''' </summary>
    Private Sub button72_DragDrop(sender As Object, e As DragEventArgs) Handles button72.DragDrop
        On Error GoTo DropFailed
        buttonup(72)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' pagecalculated stays 0 when currentpage is outside 1 to 18, so the item numbers of
            ' page 1 are used in that case.
            Dim pagecalculated As Integer
            If currentpage = 1 Then
                pagecalculated = 0
            End If
            If currentpage = 2 Then
                pagecalculated = 72
            End If
            If currentpage = 3 Then
                pagecalculated = 144
            End If
            If currentpage = 4 Then
                pagecalculated = 216
            End If
            If currentpage = 5 Then
                pagecalculated = 288
            End If
            If currentpage = 6 Then
                pagecalculated = 360
            End If
            If currentpage = 7 Then
                pagecalculated = 432
            End If
            If currentpage = 8 Then
                pagecalculated = 504
            End If
            If currentpage = 9 Then
                pagecalculated = 576
            End If
            If currentpage = 10 Then
                pagecalculated = 648
            End If
            If currentpage = 11 Then
                pagecalculated = 720
            End If
            If currentpage = 12 Then
                pagecalculated = 792
            End If
            If currentpage = 13 Then
                pagecalculated = 864
            End If
            If currentpage = 14 Then
                pagecalculated = 936
            End If
            If currentpage = 15 Then
                pagecalculated = 1008
            End If
            If currentpage = 16 Then
                pagecalculated = 1080
            End If
            If currentpage = 17 Then
                pagecalculated = 1152
            End If
            If currentpage = 18 Then
                pagecalculated = 1224
            End If
            ' The payload is compared with this button's own item number. On page 3, for example,
            ' 72 + 144 gives "216", and dropping "216" back onto this button launches item 216.
            ' This is the path a simple press and release follows, because MouseDown always starts
            ' a drag.
            If Format(72 + pagecalculated, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 72 + pagecalculated
                Call launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 72 + pagecalculated
                ' createcache is cleared before dropmenuitem runs.
                createcache = 0
                Call dropmenuitem()
            End If
        Else
            ' Shell drops record droppingon as the on-page number 72, not the global item number
            ' used in the text branch.
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 72
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    Private Sub button72_DragEnter(sender As Object, e As DragEventArgs) Handles button72.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        Else
            If e.Data.GetDataPresent("Shell IDList Array") Then
                e.Effect = e.AllowedEffect
            End If
        End If
    End Sub
    ''' <summary>
    ''' Calls buttondown, then DoEvents lets pending messages run before the drag starts.
    ''' </summary>
    Private Sub button72_MouseDown(sender As Object, e As MouseEventArgs) Handles button72.MouseDown
        On Error Resume Next
        buttondown(72)
        Application.DoEvents()
        ' A right press starts no drag, which leaves the right-click handling to MouseUp.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim pagecalculated As Integer
        If currentpage = 1 Then
            pagecalculated = 0
        End If
        If currentpage = 2 Then
            pagecalculated = 72
        End If
        If currentpage = 3 Then
            pagecalculated = 144
        End If
        If currentpage = 4 Then
            pagecalculated = 216
        End If
        If currentpage = 5 Then
            pagecalculated = 288
        End If
        If currentpage = 6 Then
            pagecalculated = 360
        End If
        If currentpage = 7 Then
            pagecalculated = 432
        End If
        If currentpage = 8 Then
            pagecalculated = 504
        End If
        If currentpage = 9 Then
            pagecalculated = 576
        End If
        If currentpage = 10 Then
            pagecalculated = 648
        End If
        If currentpage = 11 Then
            pagecalculated = 720
        End If
        If currentpage = 12 Then
            pagecalculated = 792
        End If
        If currentpage = 13 Then
            pagecalculated = 864
        End If
        If currentpage = 14 Then
            pagecalculated = 936
        End If
        If currentpage = 15 Then
            pagecalculated = 1008
        End If
        If currentpage = 16 Then
            pagecalculated = 1080
        End If
        If currentpage = 17 Then
            pagecalculated = 1152
        End If
        If currentpage = 18 Then
            pagecalculated = 1224
        End If
        ' Starts a Move drag whose text is this button's global item number, for example "576" on
        ' page 8. DoDragDrop does not return until the drag ends, and the payload is what the
        ' DragDrop handlers parse.
        button72.DoDragDrop(Format(72 + pagecalculated, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button72_MouseMove(sender As Object, e As MouseEventArgs) Handles button72.MouseMove
        On Error Resume Next
        greetingbutton = 72
        Call greeting()
    End Sub
    ''' <summary>
    ''' Same right-click flow as button 1, with 72 recorded as the selected button.
    ''' </summary>
    Private Sub button72_MouseUp(sender As Object, e As MouseEventArgs) Handles button72.MouseUp
        On Error Resume Next
        buttonup(72)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            whichbutton = 72
            editwhichbutton = 72
            Dim p As Point = Me.PointToClient(Control.MousePosition())
            Dim checkpass As Integer = checkpassword(whichbutton)
            If checkpass = 3 Then
                Exit Sub
            End If
            If checkpass = 2 Then
                Exit Sub
            End If
            Dim xypoint As Drawing.Point
            xypoint = New Drawing.Point(p.X, p.Y)
            ContextMenuStrip1.Show(Me, xypoint)
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click

    End Sub

    ''' <summary>
    ''' The page's settings file is chosen from currentpage. If currentpage is outside 1 to 18,
    ''' infofilepath stays Nothing and the INI write at the end has no file to target.
    ''' </summary>
    Private Sub ButtonColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ButtonColorToolStripMenuItem.Click
        On Error Resume Next
        Dim infofilepath As String
        If currentpage = 1 Then
            infofilepath = mainpath & "\page1.dat"
        End If
        If currentpage = 2 Then
            infofilepath = mainpath & "\page2.dat"
        End If
        If currentpage = 3 Then
            infofilepath = mainpath & "\page3.dat"
        End If
        If currentpage = 4 Then
            infofilepath = mainpath & "\page4.dat"
        End If
        If currentpage = 5 Then
            infofilepath = mainpath & "\page5.dat"
        End If
        If currentpage = 6 Then
            infofilepath = mainpath & "\page6.dat"
        End If
        If currentpage = 7 Then
            infofilepath = mainpath & "\page7.dat"
        End If
        If currentpage = 8 Then
            infofilepath = mainpath & "\page8.dat"
        End If
        If currentpage = 9 Then
            infofilepath = mainpath & "\page9.dat"
        End If
        If currentpage = 10 Then
            infofilepath = mainpath & "\page10.dat"
        End If
        If currentpage = 11 Then
            infofilepath = mainpath & "\page11.dat"
        End If
        If currentpage = 12 Then
            infofilepath = mainpath & "\page12.dat"
        End If
        If currentpage = 13 Then
            infofilepath = mainpath & "\page13.dat"
        End If
        If currentpage = 14 Then
            infofilepath = mainpath & "\page14.dat"
        End If
        If currentpage = 15 Then
            infofilepath = mainpath & "\page15.dat"
        End If
        If currentpage = 16 Then
            infofilepath = mainpath & "\page16.dat"
        End If
        If currentpage = 17 Then
            infofilepath = mainpath & "\page17.dat"
        End If
        If currentpage = 18 Then
            infofilepath = mainpath & "\page18.dat"
        End If
        Dim pagecalculated As Integer
        If currentpage = 1 Then
            pagecalculated = 0
        End If
        If currentpage = 2 Then
            pagecalculated = 72
        End If
        If currentpage = 3 Then
            pagecalculated = 144
        End If
        If currentpage = 4 Then
            pagecalculated = 216
        End If
        If currentpage = 5 Then
            pagecalculated = 288
        End If
        If currentpage = 6 Then
            pagecalculated = 360
        End If
        If currentpage = 7 Then
            pagecalculated = 432
        End If
        If currentpage = 8 Then
            pagecalculated = 504
        End If
        If currentpage = 9 Then
            pagecalculated = 576
        End If
        If currentpage = 10 Then
            pagecalculated = 648
        End If
        If currentpage = 11 Then
            pagecalculated = 720
        End If
        If currentpage = 12 Then
            pagecalculated = 792
        End If
        If currentpage = 13 Then
            pagecalculated = 864
        End If
        If currentpage = 14 Then
            pagecalculated = 936
        End If
        If currentpage = 15 Then
            pagecalculated = 1008
        End If
        If currentpage = 16 Then
            pagecalculated = 1080
        End If
        If currentpage = 17 Then
            pagecalculated = 1152
        End If
        If currentpage = 18 Then
            pagecalculated = 1224
        End If
        ' editwhichbutton is the on-page number saved by the last right-click, so the context menu
        ' must have been opened from a button for this to pick the right item. For example, button
        ' 72 on page 2 gives item 144.
        currentitem = editwhichbutton + pagecalculated
        ' Colours are stored as hex strings of OLE colour values. HexToLong turns the stored
        ' string back into a number so the dialog opens on the item's current colour.
        color2.SelectedColor = Drawing.ColorTranslator.FromOle(HexToLong(menubackcolor(currentitem)))
        ' Cancel leaves both the array and the files untouched.
        If color2.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        ' OLE colours put red in the low byte. Pure red therefore becomes 255 and is stored as
        ' "0000FF", padded to six hex digits.
        menubackcolor(currentitem) = Drawing.ColorTranslator.ToOle(color2.SelectedColor).ToString("X6")
        ' The whole menubackcolor array is rewritten to color.dat under fixed file number 1, so
        ' that number must not already be open when this runs.
        FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
        FilePut(1, menubackcolor)
        FileClose(1)
        Dim backcolornow As String = Drawing.ColorTranslator.ToOle(color2.SelectedColor).ToString("X6")
        ' The same colour is also written to the page file, with the on-page button number as the
        ' section and "backcolor" as the key. This keeps the per-page copy in step with color.dat
        ' before drawmenu repaints.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "backcolor", backcolornow, infofilepath)
        drawmenu()
    End Sub
    Private Sub Form1_MouseCaptureChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub
    ''' <summary>
    ''' Wheel input is ignored unless this form is the active window.
    ''' </summary>
    Private Sub Form1_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        On Error Resume Next
        If GetActiveWindow() <> Handle Then
            Exit Sub
        End If
        ' A positive delta (wheel up) moves to the previous page and wraps from 1 to 18. Otherwise
        ' the next page is chosen, wrapping from 18 to 1. currentpage is set before the page
        ' button's click handler is called directly.
        If e.Delta > 0 Then
            ' Pages 1 to 9 are handled by ButtonItem4 to ButtonItem12, and pages 10 to 18 by
            ' ButtonPage10 to ButtonPage18. Page N therefore maps to ButtonItem(N+3) for N up to
            ' 9.
            If currentpage = 1 Then
                currentpage = 18
                Call ButtonPage18_Click(vbNull, Nothing)
            ElseIf currentpage = 2 Then
                currentpage = 1
                Call ButtonItem4_Click(vbNull, Nothing)
            ElseIf currentpage = 3 Then
                currentpage = 2
                Call ButtonItem5_Click(vbNull, Nothing)
            ElseIf currentpage = 4 Then
                currentpage = 3
                Call ButtonItem6_Click(vbNull, Nothing)
            ElseIf currentpage = 5 Then
                currentpage = 4
                Call ButtonItem7_Click(vbNull, Nothing)
            ElseIf currentpage = 6 Then
                currentpage = 5
                Call ButtonItem8_Click(vbNull, Nothing)
            ElseIf currentpage = 7 Then
                currentpage = 6
                Call ButtonItem9_Click(vbNull, Nothing)
            ElseIf currentpage = 8 Then
                currentpage = 7
                Call ButtonItem10_Click(vbNull, Nothing)
            ElseIf currentpage = 9 Then
                currentpage = 8
                Call ButtonItem11_Click(vbNull, Nothing)
            ElseIf currentpage = 10 Then
                currentpage = 9
                Call ButtonItem12_Click(vbNull, Nothing)
            ElseIf currentpage = 11 Then
                currentpage = 10
                Call ButtonPage10_Click(vbNull, Nothing)
            ElseIf currentpage = 12 Then
                currentpage = 11
                Call ButtonPage11_Click(vbNull, Nothing)
            ElseIf currentpage = 13 Then
                currentpage = 12
                Call ButtonPage12_Click(vbNull, Nothing)
            ElseIf currentpage = 14 Then
                currentpage = 13
                Call ButtonPage13_Click(vbNull, Nothing)
            ElseIf currentpage = 15 Then
                currentpage = 14
                Call ButtonPage14_Click(vbNull, Nothing)
            ElseIf currentpage = 16 Then
                currentpage = 15
                Call ButtonPage15_Click(vbNull, Nothing)
            ElseIf currentpage = 17 Then
                currentpage = 16
                Call ButtonPage16_Click(vbNull, Nothing)
            ElseIf currentpage = 18 Then
                currentpage = 17
                Call ButtonPage17_Click(vbNull, Nothing)
            End If
        Else
            If currentpage = 1 Then
                currentpage = 2
                Call ButtonItem5_Click(vbNull, Nothing)
            ElseIf currentpage = 2 Then
                currentpage = 3
                Call ButtonItem6_Click(vbNull, Nothing)
            ElseIf currentpage = 3 Then
                currentpage = 4
                Call ButtonItem7_Click(vbNull, Nothing)
            ElseIf currentpage = 4 Then
                currentpage = 5
                Call ButtonItem8_Click(vbNull, Nothing)
            ElseIf currentpage = 5 Then
                currentpage = 6
                Call ButtonItem9_Click(vbNull, Nothing)
            ElseIf currentpage = 6 Then
                currentpage = 7
                Call ButtonItem10_Click(vbNull, Nothing)
            ElseIf currentpage = 7 Then
                currentpage = 8
                Call ButtonItem11_Click(vbNull, Nothing)
            ElseIf currentpage = 8 Then
                currentpage = 9
                Call ButtonItem12_Click(vbNull, Nothing)
            ElseIf currentpage = 9 Then
                currentpage = 10
                Call ButtonPage10_Click(vbNull, Nothing)
            ElseIf currentpage = 10 Then
                currentpage = 11
                Call ButtonPage11_Click(vbNull, Nothing)
            ElseIf currentpage = 11 Then
                currentpage = 12
                Call ButtonPage12_Click(vbNull, Nothing)
            ElseIf currentpage = 12 Then
                currentpage = 13
                Call ButtonPage13_Click(vbNull, Nothing)
            ElseIf currentpage = 13 Then
                currentpage = 14
                Call ButtonPage14_Click(vbNull, Nothing)
            ElseIf currentpage = 14 Then
                currentpage = 15
                Call ButtonPage15_Click(vbNull, Nothing)
            ElseIf currentpage = 15 Then
                currentpage = 16
                Call ButtonPage16_Click(vbNull, Nothing)
            ElseIf currentpage = 16 Then
                currentpage = 17
                Call ButtonPage17_Click(vbNull, Nothing)
            ElseIf currentpage = 17 Then
                currentpage = 18
                Call ButtonPage18_Click(vbNull, Nothing)
            ElseIf currentpage = 18 Then
                currentpage = 1
                Call ButtonItem4_Click(vbNull, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' When forcefullscreen is 1, any move snaps the form back to fill the primary working area,
    ''' which pins it in place. The nested Move events raised by these assignments set the same
    ''' values again, so no further change occurs.
    ''' </summary>
    Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
        On Error Resume Next
        If forcefullscreen = 1 Then
            Me.Left = SystemInformation.WorkingArea.Left
            Me.Top = SystemInformation.WorkingArea.Top
            Me.Width = SystemInformation.WorkingArea.Width
            Me.Height = SystemInformation.WorkingArea.Height
        End If
    End Sub
    ''' <summary>
    ''' The panel is hidden while rows and padding change and shown again only at the end. When the
    ''' window is minimized the handler returns early, so the panel stays hidden until the next
    ''' non-minimized resize.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Me.MyPanel1.Visible = False
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        Dim panelheight As Integer
        Dim heightbase As Integer
        Dim heightremain As Integer
        Dim bar1pos As Point
        bar1pos = Me.Bar2.Location()
        ' heightbase is Bar2's top edge minus Bar1's height, which is the vertical space given to
        ' the panel.
        heightbase = bar1pos.Y - Me.Bar1.Height()
        ' Dividing by 19 for 18 rows leaves about one row of slack. For heightbase 760, each row
        ' gets 40, the rows use 720, and the remaining 40 is split into 20 pixels of top and
        ' bottom padding.
        panelheight = Int(heightbase / 19)
        ' Rows 0 to 17 must exist. A missing row raises an error that On Error Resume Next skips,
        ' so the layout continues with whatever rows were set.
        For incpos As Integer = 0 To 17
            Me.MyPanel1.RowStyles(incpos).Height = panelheight
        Next
        heightremain = (heightbase - (panelheight * 18)) / 2
        Me.MyPanel1.Height = heightbase
        ' The side padding is fixed at 10, while the top and bottom padding centre the rows
        ' vertically in heightbase.
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(10, heightremain, 10, heightremain)
        Me.MyPanel1.Visible = True
    End Sub
    Private Sub Bar2_DragOver(sender As Object, e As DragEventArgs) Handles Bar2.DragOver

    End Sub
    Private Sub Bar2_ItemClick(sender As Object, e As EventArgs) Handles Bar2.ItemClick

    End Sub

    Private Sub MyPanel1_Click(sender As Object, e As EventArgs) Handles MyPanel1.Click

    End Sub
    Private Sub MyPanel1_DragDrop(sender As Object, e As DragEventArgs) Handles MyPanel1.DragDrop

    End Sub
    Private Sub MyPanel1_DragEnter(sender As Object, e As DragEventArgs) Handles MyPanel1.DragEnter

    End Sub


End Class
