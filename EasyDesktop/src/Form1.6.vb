' Drives a paged grid of shortcut slots on Form1 through mouse and drag-and-drop events. A press
' other than a right press on a slot starts a drag from button1, and the drag data is the
' page-adjusted slot number as text. The DragEnter handlers accept that text or shell items
' dragged from Explorer. The DragDrop handlers then launch the shortcut when it lands on its own
' slot, move it with dropmenuitem when it lands on another slot, or pass dropped shell items to
' dofiledrop. MouseMove handlers set greetingbutton and call greeting on every pointer move. State
' passes through shared fields such as currentpage, launchwhat, dropsource, droptarget2,
' createcache, droppingon and ShellObj, and each must be set before the parameterless routine that
' reads it is called.
Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Drawing.Imaging


Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads currentpage when the drop lands, not when the drag began, so the page shown at drop
    ''' time decides which slot number this button stands for.
    ''' </summary>
    Private Sub button15_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button15.DragDrop
        ' Any runtime error sends execution to DropFailed, which ends the handler, so no later
        ' step runs with values left over from before the error.
        On Error GoTo DropFailed
        ' buttonup gets the on-page index 15 and runs before any format test, so it happens for
        ' launches, moves, shell-item drops and ignored text alike.
        buttonup(15)
        ' DoEvents pumps pending window messages here. Other handlers can run before the drop is
        ' handled and may change shared fields that are read below.
        Application.DoEvents()
        ' Text wins over shell items here, as in DragEnter. Text dropped from another program also
        ' lands in this branch and is then filtered by the equality and IsNumeric tests below.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim offset As Integer
            ' Slot numbers run across pages: slot = button index + (currentpage - 1) * 72, for
            ' pages 1 to 18. On page 3, button 15 is slot 15 + 144 = 159. On page 18, button 17 is
            ' slot 17 + 1224 = 1241. If currentpage is outside 1 to 18, no branch matches and
            ' offset keeps its default of 0, so the page-1 numbers are used.
            If currentpage = 1 Then
                offset = 0
            End If
            ' Each offset equals (currentpage - 1) * 72. The tests are separate Ifs rather than
            ' ElseIf, so all eighteen are evaluated, but the page values differ, so at most one
            ' assignment happens.
            If currentpage = 2 Then
                offset = 72
            End If
            If currentpage = 3 Then
                offset = 144
            End If
            If currentpage = 4 Then
                offset = 216
            End If
            If currentpage = 5 Then
                offset = 288
            End If
            If currentpage = 6 Then
                offset = 360
            End If
            If currentpage = 7 Then
                offset = 432
            End If
            If currentpage = 8 Then
                offset = 504
            End If
            If currentpage = 9 Then
                offset = 576
            End If
            If currentpage = 10 Then
                offset = 648
            End If
            If currentpage = 11 Then
                offset = 720
            End If
            If currentpage = 12 Then
                offset = 792
            End If
            If currentpage = 13 Then
                offset = 864
            End If
            If currentpage = 14 Then
                offset = 936
            End If
            If currentpage = 15 Then
                offset = 1008
            End If
            If currentpage = 16 Then
                offset = 1080
            End If
            If currentpage = 17 Then
                offset = 1152
            End If
            If currentpage = 18 Then
                ' Page 18 is the last page handled, and its offset 1224 is 17 * 72.
                offset = 1224
            End If

            ' The drag text is the source slot number, made by Format(n, "#") in a MouseDown
            ' handler. When it equals this slot's own number, the shortcut was dropped back on its
            ' own slot, and it is launched instead of moved. The match is exact string equality,
            ' so this Format call must stay in step with the one in MouseDown.
            If Format(15 + offset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' launchwhat receives the same page-adjusted number that just matched, so a
                ' self-drop on button 15 on page 2 sets it to 87 before launch reads it.
                launchwhat = 15 + offset
                launch()
                ' Returning here means a self-drop never reaches the IsNumeric test or
                ' dropmenuitem.
                Exit Sub
            End If
            ' IsNumeric also accepts text such as "3.5", which Val below turns into 3.5, so
            ' numeric text that no MouseDown handler produced still becomes a move.
            If Not IsNumeric(e.Data.GetData(DataFormats.Text)) Then Exit Sub

            ' Every other text drop that is a number is treated as a move from slot dropsource to
            ' this slot. Text that is not a number, such as text from other programs, moves nothing.
            dropsource = Val(e.Data.GetData(DataFormats.Text))
            ' droptarget2 holds the page-adjusted slot number: on page 2, button 15 gives 87.
            droptarget2 = 15 + offset
            createcache = 0
            ' dropmenuitem takes no arguments, so dropsource, droptarget2 and createcache must all
            ' be set before it is called.
            dropmenuitem()
        Else
            ' The WinForms data object is cast to the COM IDataObject that
            ' ShellObjectCollection.FromDataObject expects. If the cast or the conversion raises
            ' an error, control jumps to DropFailed and dofiledrop is not called.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon gets the on-page button index, 15, without the page offset, unlike
            ' droptarget2 in the text branch.
            droppingon = 15
            ' dofiledrop takes no arguments and works from ShellObj and droppingon, both assigned
            ' just above.
            dofiledrop()
        End If
        ' Without this Exit Sub, the normal path would run on into DropFailed. The label has no
        ' statements, so either way the handler ends there.
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' The body is empty, so a click on button16 runs no code in this handler. Presses on this slot
    ''' are acted on in button16_MouseDown.
    ''' </summary>
    Private Sub button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button16.Click
    End Sub
    ''' <summary>
    ''' Same flow as button15_DragDrop, with button index 16.
    ''' </summary>
    Private Sub button16_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button16.DragDrop
        On Error GoTo DropFailed
        ' Called with 16 before DoEvents, in the same order as in button15_DragDrop.
        buttonup(16)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim offset As Integer
            If currentpage = 1 Then
                offset = 0
            End If
            If currentpage = 2 Then
                offset = 72
            End If
            If currentpage = 3 Then
                offset = 144
            End If
            If currentpage = 4 Then
                offset = 216
            End If
            If currentpage = 5 Then
                offset = 288
            End If
            If currentpage = 6 Then
                offset = 360
            End If
            If currentpage = 7 Then
                offset = 432
            End If
            If currentpage = 8 Then
                offset = 504
            End If
            If currentpage = 9 Then
                offset = 576
            End If
            If currentpage = 10 Then
                offset = 648
            End If
            If currentpage = 11 Then
                offset = 720
            End If
            If currentpage = 12 Then
                offset = 792
            End If
            If currentpage = 13 Then
                offset = 864
            End If
            If currentpage = 14 Then
                offset = 936
            End If
            If currentpage = 15 Then
                offset = 1008
            End If
            If currentpage = 16 Then
                offset = 1080
            End If
            If currentpage = 17 Then
                offset = 1152
            End If
            If currentpage = 18 Then
                offset = 1224
            End If

            ' Page-adjusted number for button 16: on page 2 it is "88".
            If Format(16 + offset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' launchwhat is 16 + offset, the number that just matched. On page 2 that is 88.
                launchwhat = 16 + offset
                launch()
                Exit Sub
            End If
            If Not IsNumeric(e.Data.GetData(DataFormats.Text)) Then Exit Sub

            ' On page 3, a drag started from button 6 sends "150". Dropped on button 16, it gives
            ' dropsource 150 and droptarget2 160.
            dropsource = Val(e.Data.GetData(DataFormats.Text))
            droptarget2 = 16 + offset
            createcache = 0
            dropmenuitem()
        Else
            ' DragEnter accepts only Text or shell items, so a drop reaching this branch normally
            ' carries shell items.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' This is 16 on every page, because the shell-item branch does not add the offset.
            droppingon = 16
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' The body is empty, so clicking button17 runs no code in this handler.
    ''' </summary>
    Private Sub button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button17.Click
    End Sub

    ''' <summary>
    ''' Same flow as button15_DragDrop, with button index 17.
    ''' </summary>
    Private Sub button17_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button17.DragDrop
        On Error GoTo DropFailed
        buttonup(17)
        ' DoEvents runs after buttonup(17) and before currentpage is read. A page change processed
        ' here shifts the drop to the new page's slot number.
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim offset As Integer
            If currentpage = 1 Then
                offset = 0
            End If
            If currentpage = 2 Then
                offset = 72
            End If
            If currentpage = 3 Then
                offset = 144
            End If
            If currentpage = 4 Then
                offset = 216
            End If
            If currentpage = 5 Then
                offset = 288
            End If
            If currentpage = 6 Then
                offset = 360
            End If
            If currentpage = 7 Then
                offset = 432
            End If
            If currentpage = 8 Then
                offset = 504
            End If
            If currentpage = 9 Then
                offset = 576
            End If
            If currentpage = 10 Then
                offset = 648
            End If
            If currentpage = 11 Then
                offset = 720
            End If
            If currentpage = 12 Then
                offset = 792
            End If
            If currentpage = 13 Then
                offset = 864
            End If
            If currentpage = 14 Then
                offset = 936
            End If
            If currentpage = 15 Then
                offset = 1008
            End If
            If currentpage = 16 Then
                offset = 1080
            End If
            If currentpage = 17 Then
                offset = 1152
            End If
            If currentpage = 18 Then
                offset = 1224
            End If

            ' Page-adjusted number for button 17: on page 2 it is "89".
            If Format(17 + offset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' On page 18, launchwhat becomes 17 + 1224 = 1241.
                launchwhat = 17 + offset
                launch()
                Exit Sub
            End If
            If Not IsNumeric(e.Data.GetData(DataFormats.Text)) Then Exit Sub

            ' On page 4, a drag from slot 220 dropped on button 17 gives dropsource 220 and
            ' droptarget2 233.
            dropsource = Val(e.Data.GetData(DataFormats.Text))
            droptarget2 = 17 + offset
            createcache = 0
            dropmenuitem()
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' As in the other DragDrop handlers, dofiledrop reads droppingon and ShellObj, so both
            ' are set first.
            droppingon = 17
            dofiledrop()
        End If
        Exit Sub
' An error after On Error GoTo lands here and ends the drop without a message. This includes
' errors inside launch, dropmenuitem or dofiledrop that those routines do not handle themselves.
DropFailed:
    End Sub
    ''' <summary>
    ''' Text drags are accepted with Move, the only effect DoDragDrop in the MouseDown handlers
    ''' offers. If the two differed, slot-to-slot drops would be refused. Shell items take whatever
    ''' effect their source allows. Any other format leaves Effect at None, so DragDrop does not
    ''' fire. When both formats are present, the text branch wins.
    ''' </summary>
    Private Sub button2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button2.DragEnter
        ' With Resume Next, an error while querying the data formats is skipped, and the handler
        ' ends without setting a further effect.
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            ' AllowedEffect may hold several flags at once, such as Copy and Link, and all of them
            ' are returned as the chosen effect.
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Same acceptance rules as button2_DragEnter. The effect chosen here decides whether DragDrop
    ''' fires for this slot at all.
    ''' </summary>
    Private Sub button3_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button3.DragEnter
        ' Resume Next keeps an exception thrown by a drag source's data object from escaping this
        ' handler.
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button4.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' The body is identical to button2_DragEnter. A change to the accepted formats has to be made
    ''' in each of these DragEnter handlers.
    ''' </summary>
    Private Sub button5_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button5.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button6_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button6.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button7_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button7.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button8_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button8.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button9_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button9.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button10_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button10.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button11_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button11.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button12_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button12.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button13_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button13.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button14_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button14.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Accepting text here is what lets a shortcut be dropped back on button 15 so that
    ''' button15_DragDrop launches it.
    ''' </summary>
    Private Sub button15_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button15.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    Private Sub button16_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button16.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Any Text data is accepted, including text dragged from other programs. button17_DragDrop
    ''' then discards text that is not numeric.
    ''' </summary>
    Private Sub button17_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Button17.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Runs on every mouse move over the slot, not once per entry, so greeting is called over and
    ''' over while the pointer hovers. greetingbutton is set to the on-page button index, without
    ''' the page offset, before greeting is called.
    ''' </summary>
    Private Sub button2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button2.MouseMove
        ' An error raised in greeting and not handled there comes back here and is skipped, which
        ' ends the handler.
        On Error Resume Next
        greetingbutton = 2
        greeting()
    End Sub
    Private Sub button3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button3.MouseMove
        On Error Resume Next
        greetingbutton = 3
        greeting()
    End Sub
    Private Sub button4_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button4.MouseMove
        On Error Resume Next
        greetingbutton = 4
        greeting()
    End Sub
    Private Sub button5_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button5.MouseMove
        On Error Resume Next
        greetingbutton = 5
        greeting()
    End Sub
    Private Sub button6_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button6.MouseMove
        On Error Resume Next
        greetingbutton = 6
        greeting()
    End Sub
    Private Sub button7_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button7.MouseMove
        On Error Resume Next
        greetingbutton = 7
        greeting()
    End Sub
    Private Sub button8_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button8.MouseMove
        On Error Resume Next
        greetingbutton = 8
        greeting()
    End Sub
    ''' <summary>
    ''' buttondown runs for both mouse buttons. Only a press that is not a right press goes on to
    ''' start a drag.
    ''' </summary>
    Private Sub button9_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button9.MouseDown
        ' Errors in buttondown are skipped, and the handler still goes on toward DoDragDrop.
        On Error Resume Next
        buttondown(9)
        ' DoEvents lets queued window messages run before the right-button test and the blocking
        ' DoDragDrop call.
        Application.DoEvents()
        ' A right press returns before DoDragDrop, so no drag starts and no drop or launch
        ' follows.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        ' Same page offset as in the DragDrop handlers: on page 2, button 9 is slot 81. The
        ' offsets here and there must agree, or dropping a shortcut on its own slot would stop
        ' launching it.
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' DoDragDrop blocks until the drag ends, so this handler does not return until the
        ' shortcut is dropped or the drag is cancelled. A drop on a slot runs that slot's DragDrop
        ' handler inside this call. The drag is started from button1, not from the pressed slot,
        ' and it carries only the slot number as text.
        button1.DoDragDrop(Format(9 + offset, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' greetingbutton is 9 on every page. The page offset that button9_MouseDown applies is not
    ''' used for greeting.
    ''' </summary>
    Private Sub button9_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button9.MouseMove
        On Error Resume Next
        greetingbutton = 9
        greeting()
    End Sub
    ''' <summary>
    ''' When a drag leaves slot 10, buttonup(10) is called, as the DragDrop handlers call buttonup
    ''' with their own index when a drop lands.
    ''' </summary>
    Private Sub button10_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles button10.DragLeave
        ' Resume Next keeps an error in buttonup from escaping the DragLeave event.
        On Error Resume Next
        buttonup(10)
    End Sub
    ''' <summary>
    ''' The drag text is fixed from currentpage at the moment of the press.
    ''' </summary>
    Private Sub button10_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button10.MouseDown
        On Error Resume Next
        buttondown(10)
        Application.DoEvents()
        ' Only Right is tested, so middle and extra mouse buttons also start a drag.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        ' Page 5 gives offset 288 here, so button 10 sends "298".
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' On page 2 the text sent for button 10 is "82". A drop on slot 82 matches it and launches
        ' the shortcut.
        button1.DoDragDrop(Format(10 + offset, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button10_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button10.MouseMove
        On Error Resume Next
        greetingbutton = 10
        greeting()
    End Sub
    Private Sub button11_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button11.MouseDown
        On Error Resume Next
        buttondown(11)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' Format with "#" would turn 0 into empty text. The value here is 11 plus a non-negative
        ' offset, so the text is never empty. On page 18 it is "1235".
        button1.DoDragDrop(Format(11 + offset, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button11_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button11.MouseMove
        On Error Resume Next
        greetingbutton = 11
        greeting()
    End Sub
    Private Sub button12_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button12.MouseDown
        On Error Resume Next
        buttondown(12)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' DoDragDrop is called on button1, so drag feedback events such as GiveFeedback and
        ' QueryContinueDrag are raised on button1, not on button12.
        button1.DoDragDrop(Format(12 + offset, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button12_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button12.MouseMove
        On Error Resume Next
        greetingbutton = 12
        greeting()
    End Sub
    Private Sub button13_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button13.MouseDown
        On Error Resume Next
        buttondown(13)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' The DragDropEffects value returned by DoDragDrop is ignored, so a cancelled drag and a
        ' completed drop end this handler the same way.
        button1.DoDragDrop(Format(13 + offset, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button13_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button13.MouseMove
        On Error Resume Next
        greetingbutton = 13
        greeting()
    End Sub
    ''' <summary>
    ''' The body is empty, so losing focus runs no code in this handler.
    ''' </summary>
    Private Sub button14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles button14.LostFocus
    End Sub
    Private Sub button14_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button14.MouseDown
        On Error Resume Next
        buttondown(14)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' On page 4, the text sent for button 14 is "230".
        button1.DoDragDrop(Format(14 + offset, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button14_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button14.MouseMove
        On Error Resume Next
        greetingbutton = 14
        greeting()
    End Sub
    Private Sub button15_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button15.MouseDown
        On Error Resume Next
        buttondown(15)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' If the pointer is released over button 15 itself, button15_DragDrop compares its own
        ' Format(15 + offset, "#") with this text and launches the shortcut.
        button1.DoDragDrop(Format(15 + offset, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' greeting takes no argument, so greetingbutton has to be set before each call.
    ''' </summary>
    Private Sub button15_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button15.MouseMove
        On Error Resume Next
        greetingbutton = 15
        greeting()
    End Sub
    Private Sub button16_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button16.MouseDown
        On Error Resume Next
        buttondown(16)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim offset As Integer
        If currentpage = 1 Then
            offset = 0
        End If
        If currentpage = 2 Then
            offset = 72
        End If
        If currentpage = 3 Then
            offset = 144
        End If
        If currentpage = 4 Then
            offset = 216
        End If
        If currentpage = 5 Then
            offset = 288
        End If
        If currentpage = 6 Then
            offset = 360
        End If
        If currentpage = 7 Then
            offset = 432
        End If
        If currentpage = 8 Then
            offset = 504
        End If
        If currentpage = 9 Then
            offset = 576
        End If
        If currentpage = 10 Then
            offset = 648
        End If
        If currentpage = 11 Then
            offset = 720
        End If
        If currentpage = 12 Then
            offset = 792
        End If
        If currentpage = 13 Then
            offset = 864
        End If
        If currentpage = 14 Then
            offset = 936
        End If
        If currentpage = 15 Then
            offset = 1008
        End If
        If currentpage = 16 Then
            offset = 1080
        End If
        If currentpage = 17 Then
            offset = 1152
        End If
        If currentpage = 18 Then
            offset = 1224
        End If
        ' On page 1 the text is "16". The receiving DragDrop handler turns it back into a number
        ' with Val.
        button1.DoDragDrop(Format(16 + offset, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' greeting runs with greetingbutton 16 on each move over the slot, so whatever it does repeats
    ''' many times during a single hover.
    ''' </summary>
    Private Sub button16_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles button16.MouseMove
        On Error Resume Next
        greetingbutton = 16
        greeting()
    End Sub
End Class
