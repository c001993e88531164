' Routes mouse events from numbered buttons on the form into shared routines and shared fields of
' Form1. Pressing one of buttons 63 to 71 calls buttondown with that button's number. For any
' press except a right one, it then starts a move drag whose text payload is the button number
' plus 72 for each page after the first, taken from currentpage. Moving the pointer over buttons
' 20 to 71 stores the number in greetingbutton before calling greeting. Releasing buttons 19 to 27
' calls buttonup, and a right release records the number in whichbutton and editwhichbutton, asks
' checkpassword about it, and opens ContextMenuStrip1 at the cursor unless that check returns 2 or
' 3. Every handler runs under On Error Resume Next, so a failing statement is skipped and the rest
' of the handler still runs.
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Starts a drag for button 63 when it is pressed; the drag carries only a number as a string,
    ''' not the button control itself.
    ''' </summary>
    Private Sub button63_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button63.MouseDown
        ' Any runtime error is skipped, so an error raised inside buttondown does not stop the
        ' page lookup or the drag that follow it.
        On Error Resume Next


        ' buttondown runs for every press, including a right press, because the right-button exit
        ' comes after this call.
        buttondown(63)
        ' DoDragDrop does not return until the drag ends, so DoEvents first lets window messages
        ' that are already queued be processed.
        System.Windows.Forms.Application.DoEvents()
        ' A right press ends the handler here, so no drag starts; only the buttondown call above
        ' has taken effect.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        ' x is the page offset: 72 times (currentpage − 1) for pages 1 to 18, and 0 until one of
        ' the tests below assigns it.
        Dim x As Integer
        ' At most one of the eighteen tests can match, because each compares currentpage with a
        ' different constant. A currentpage outside 1 to 18 matches none of them, so x keeps 0 and
        ' the result looks like page 1.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 2, x is 72, so the payload is 63 + 72 = 135 and is sent as "135". The "#" format
        ' writes the integer as plain digits with no group separators. Only DragDropEffects.Move
        ' is offered, so a target has to accept Move for the drop to complete.
        button63.DoDragDrop(Format(63 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 64, with 64 as the base of the slot number sent to the drop
    ''' target.
    ''' </summary>
    Private Sub button64_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button64.MouseDown
        ' Errors are skipped, so DoDragDrop is still attempted even if an earlier line in this
        ' handler fails.
        On Error Resume Next


        ' Passes 64 to buttondown before the right-button test, so a right press on this button
        ' reaches buttondown too.
        buttondown(64)
        System.Windows.Forms.Application.DoEvents()
        ' The right button is tested only after buttondown and DoEvents have run.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        ' x starts at 0 and is replaced by the one page test below that matches, if any.
        Dim x As Integer
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' Page 18 is the highest page tested; it adds seventeen 72s, so x = 1224.
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' The slot number ranges from 64 on page 1 to 64 + 1224 = 1288 on page 18. Each step of
        ' one page adds exactly 72.
        button64.DoDragDrop(Format(64 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 65, with the payload offset by the page shown in currentpage.
    ''' </summary>
    Private Sub button65_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button65.MouseDown
        ' With errors skipped, a failure in the DoDragDrop call simply ends the handler without
        ' raising anything to the caller.
        On Error Resume Next


        ' buttondown receives the button's own number, 65, not the page-adjusted slot number
        ' computed later.
        buttondown(65)
        ' Pending messages are handled here so that they are not held back behind the modal drag
        ' loop.
        System.Windows.Forms.Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        ' x is written by at most one of the If lines, so their order does not change the result.
        Dim x As Integer
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        ' Page 5 adds four 72s, giving x = 288.
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 5 the drag text is "353", from 65 + 288. Buttons 63 to 71 span only nine
        ' numbers, fewer than the step of 72, so no two button-and-page pairs in this range
        ' produce the same slot number.
        button65.DoDragDrop(Format(65 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 66 with a page-adjusted slot number.
    ''' </summary>
    Private Sub button66_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button66.MouseDown
        On Error Resume Next


        ' buttondown is called with 66 on every press, whatever the mouse button.
        buttondown(66)
        System.Windows.Forms.Application.DoEvents()
        ' No drag is started for a right press; the handler ends after buttondown and DoEvents.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' Page 1 leaves x at 0, so on the first page the slot number equals the button number.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' Page 10 adds nine 72s, giving x = 648.
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 10 the payload is 66 + 648 = 714, sent as the string "714".
        button66.DoDragDrop(Format(66 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 67 with a page-adjusted slot number.
    ''' </summary>
    Private Sub button67_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button67.MouseDown
        On Error Resume Next


        ' The button number 67 goes to buttondown before any test on which mouse button was
        ' pressed.
        buttondown(67)
        System.Windows.Forms.Application.DoEvents()
        ' The right-press exit comes after buttondown, so right presses still run buttondown but
        ' never start a drag.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' On page 1 this test assigns 0, which is also the value x already had.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 1 the drag text is "67", because x is 0. Format with "#" writes the number as
        ' digits only.
        button67.DoDragDrop(Format(67 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 68 with a page-adjusted slot number.
    ''' </summary>
    Private Sub button68_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button68.MouseDown
        On Error Resume Next


        ' buttondown always receives the fixed number 68; the page offset is applied only to the
        ' drag payload.
        buttondown(68)
        System.Windows.Forms.Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' When currentpage is 0 or 19, for example, none of these tests match and x stays 0.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' With currentpage at 19, the payload is "68", the same as on page 1, so a drop target
        ' cannot tell those two cases apart from this value.
        button68.DoDragDrop(Format(68 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 69 with a page-adjusted slot number.
    ''' </summary>
    Private Sub button69_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button69.MouseDown
        ' Errors are skipped statement by statement, so a failing page test cannot leave the
        ' handler early.
        On Error Resume Next


        ' 69 is passed to buttondown on every press of this button.
        buttondown(69)
        System.Windows.Forms.Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' The offset grows by 72 per page, so pages 1, 2 and 3 give 0, 72 and 144.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        ' Page 7 adds six 72s, giving x = 432.
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 7 the drag text is "501", from 69 + 432.
        button69.DoDragDrop(Format(69 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 70 with a page-adjusted slot number.
    ''' </summary>
    Private Sub button70_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button70.MouseDown
        On Error Resume Next


        ' buttondown is called with 70 before DoEvents and before the right-button test.
        buttondown(70)
        System.Windows.Forms.Application.DoEvents()
        ' The drag starts only when a button other than the right one is pressed.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' Only currentpage values 1 to 18 are recognized; any other value gives an offset of 0.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' Page 12 adds eleven 72s, giving x = 792.
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 12 the payload is 70 + 792 = 862, sent as "862".
        button70.DoDragDrop(Format(70 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Starts the drag for button 71, the highest-numbered button that starts a drag in this file.
    ''' </summary>
    Private Sub button71_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button71.MouseDown
        On Error Resume Next


        ' 71 is passed to buttondown whichever mouse button was pressed.
        buttondown(71)
        System.Windows.Forms.Application.DoEvents()
        ' A right press returns here, after buttondown and DoEvents have already run.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim x As Integer
        ' x is 0 unless one of the eighteen page tests matches.
        If currentpage = 1 Then x = 0
        If currentpage = 2 Then x = 72
        If currentpage = 3 Then x = 72 + 72
        If currentpage = 4 Then x = 72 + 72 + 72
        If currentpage = 5 Then x = 72 + 72 + 72 + 72
        If currentpage = 6 Then x = 72 + 72 + 72 + 72 + 72
        If currentpage = 7 Then x = 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 8 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 9 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 10 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 11 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 12 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 13 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 14 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 15 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 16 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        If currentpage = 17 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' Page 18 adds seventeen 72s, giving x = 1224.
        If currentpage = 18 Then x = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
        ' On page 18 the payload is 71 + 1224 = 1295, the largest slot number any of these drag
        ' handlers can send.
        button71.DoDragDrop(Format(71 + x, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' MouseMove fires again and again while the pointer moves over the button, so greeting runs on
    ''' each move, not just once on entry.
    ''' </summary>
    Private Sub button20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button20.MouseMove
        ' An error raised in greeting is skipped, and the handler returns normally.
        On Error Resume Next
        ' The shared field is assigned before the call, so it holds 20 for the whole time greeting
        ' runs from here.
        greetingbutton = 20
        greeting()
    End Sub

    ''' <summary>
    ''' Hovering over button 21 stores 21 in greetingbutton, then calls greeting.
    ''' </summary>
    Private Sub button21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button21.MouseMove
        On Error Resume Next
        greetingbutton = 21
        greeting()
    End Sub

    Private Sub button22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button22.MouseMove
        On Error Resume Next
        greetingbutton = 22
        greeting()
    End Sub

    ''' <summary>
    ''' Each hover handler differs only in the number it stores, here 23; greeting takes no
    ''' argument, so the field is how the number reaches it.
    ''' </summary>
    Private Sub button23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button23.MouseMove
        On Error Resume Next
        greetingbutton = 23
        greeting()
    End Sub

    Private Sub button24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button24.MouseMove
        On Error Resume Next
        greetingbutton = 24
        greeting()
    End Sub

    Private Sub button25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button25.MouseMove
        On Error Resume Next
        greetingbutton = 25
        greeting()
    End Sub

    Private Sub button26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button26.MouseMove
        On Error Resume Next
        greetingbutton = 26
        greeting()
    End Sub

    Private Sub button27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button27.MouseMove
        On Error Resume Next
        greetingbutton = 27
        greeting()
    End Sub

    Private Sub button28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button28.MouseMove
        On Error Resume Next
        greetingbutton = 28
        greeting()
    End Sub

    Private Sub button29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button29.MouseMove
        On Error Resume Next
        greetingbutton = 29
        greeting()
    End Sub

    ''' <summary>
    ''' Moving over button 30 stores 30, replacing whatever number the last hovered button left in
    ''' greetingbutton.
    ''' </summary>
    Private Sub button30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button30.MouseMove
        On Error Resume Next
        greetingbutton = 30
        greeting()
    End Sub

    Private Sub button31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button31.MouseMove
        On Error Resume Next
        greetingbutton = 31
        greeting()
    End Sub

    Private Sub button32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button32.MouseMove
        On Error Resume Next
        greetingbutton = 32
        greeting()
    End Sub

    Private Sub button33_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button33.MouseMove
        On Error Resume Next
        greetingbutton = 33
        greeting()
    End Sub

    Private Sub button34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button34.MouseMove
        On Error Resume Next
        greetingbutton = 34
        greeting()
    End Sub

    Private Sub button35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button35.MouseMove
        On Error Resume Next
        greetingbutton = 35
        greeting()
    End Sub

    Private Sub button36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button36.MouseMove
        On Error Resume Next
        greetingbutton = 36
        greeting()
    End Sub

    Private Sub button37_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button37.MouseMove
        On Error Resume Next
        greetingbutton = 37
        greeting()
    End Sub

    Private Sub button38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button38.MouseMove
        On Error Resume Next
        greetingbutton = 38
        greeting()
    End Sub

    Private Sub button39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button39.MouseMove
        On Error Resume Next
        greetingbutton = 39
        greeting()
    End Sub

    ''' <summary>
    ''' The field keeps its last value after the pointer leaves, so it holds 40 until another hover
    ''' handler overwrites it.
    ''' </summary>
    Private Sub button40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button40.MouseMove
        On Error Resume Next
        greetingbutton = 40
        greeting()
    End Sub

    Private Sub button41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button41.MouseMove
        On Error Resume Next
        greetingbutton = 41
        greeting()
    End Sub

    Private Sub button42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button42.MouseMove
        On Error Resume Next
        greetingbutton = 42
        greeting()
    End Sub

    Private Sub button43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button43.MouseMove
        On Error Resume Next
        greetingbutton = 43
        greeting()
    End Sub

    Private Sub button44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button44.MouseMove
        On Error Resume Next
        greetingbutton = 44
        greeting()
    End Sub

    Private Sub button45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button45.MouseMove
        On Error Resume Next
        greetingbutton = 45
        greeting()
    End Sub

    Private Sub button46_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button46.MouseMove
        On Error Resume Next
        greetingbutton = 46
        greeting()
    End Sub

    Private Sub button47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button47.MouseMove
        On Error Resume Next
        greetingbutton = 47
        greeting()
    End Sub

    Private Sub button48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button48.MouseMove
        On Error Resume Next
        greetingbutton = 48
        greeting()
    End Sub

    Private Sub button49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button49.MouseMove
        On Error Resume Next
        greetingbutton = 49
        greeting()
    End Sub

    ''' <summary>
    ''' Stores 50 and then calls greeting; the two steps must stay in this order for greeting to run
    ''' with 50 in place.
    ''' </summary>
    Private Sub button50_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button50.MouseMove
        On Error Resume Next
        greetingbutton = 50
        greeting()
    End Sub

    Private Sub button51_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button51.MouseMove
        On Error Resume Next
        greetingbutton = 51
        greeting()
    End Sub

    Private Sub button52_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button52.MouseMove
        On Error Resume Next
        greetingbutton = 52
        greeting()
    End Sub

    Private Sub button53_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button53.MouseMove
        On Error Resume Next
        greetingbutton = 53
        greeting()
    End Sub

    Private Sub button54_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button54.MouseMove
        On Error Resume Next
        greetingbutton = 54
        greeting()
    End Sub

    Private Sub button55_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button55.MouseMove
        On Error Resume Next
        greetingbutton = 55
        greeting()
    End Sub

    Private Sub button56_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button56.MouseMove
        On Error Resume Next
        greetingbutton = 56
        greeting()
    End Sub

    Private Sub button57_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button57.MouseMove
        On Error Resume Next
        greetingbutton = 57
        greeting()
    End Sub

    Private Sub button58_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button58.MouseMove
        On Error Resume Next
        greetingbutton = 58
        greeting()
    End Sub

    Private Sub button59_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button59.MouseMove
        On Error Resume Next
        greetingbutton = 59
        greeting()
    End Sub

    Private Sub button60_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button60.MouseMove
        On Error Resume Next
        greetingbutton = 60
        greeting()
    End Sub

    Private Sub button61_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button61.MouseMove
        On Error Resume Next
        greetingbutton = 61
        greeting()
    End Sub

    Private Sub button62_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button62.MouseMove
        On Error Resume Next
        greetingbutton = 62
        greeting()
    End Sub

    ''' <summary>
    ''' Button 63 also has the drag-starting MouseDown handler above; this hover handler is separate
    ''' from it and only sets greetingbutton to 63.
    ''' </summary>
    Private Sub button63_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button63.MouseMove
        On Error Resume Next
        greetingbutton = 63
        greeting()
    End Sub

    Private Sub button64_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button64.MouseMove
        On Error Resume Next
        greetingbutton = 64
        greeting()
    End Sub

    Private Sub button65_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button65.MouseMove
        On Error Resume Next
        greetingbutton = 65
        greeting()
    End Sub

    Private Sub button66_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button66.MouseMove
        On Error Resume Next
        greetingbutton = 66
        greeting()
    End Sub

    Private Sub button67_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button67.MouseMove
        On Error Resume Next
        greetingbutton = 67
        greeting()
    End Sub

    Private Sub button68_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button68.MouseMove
        On Error Resume Next
        greetingbutton = 68
        greeting()
    End Sub

    Private Sub button69_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button69.MouseMove
        On Error Resume Next
        greetingbutton = 69
        greeting()
    End Sub

    Private Sub button70_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button70.MouseMove
        On Error Resume Next
        greetingbutton = 70
        greeting()
    End Sub

    ''' <summary>
    ''' Button 71 is the last button with a hover handler here; it stores 71 before calling
    ''' greeting.
    ''' </summary>
    Private Sub button71_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button71.MouseMove
        On Error Resume Next
        greetingbutton = 71
        greeting()
    End Sub

    ''' <summary>
    ''' MouseUp fires for every mouse button. A left release only calls buttonup, while a right
    ''' release may open the context menu for button 19.
    ''' </summary>
    Private Sub button19_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button19.MouseUp
        ' With errors skipped, a failure in buttonup or checkpassword does not stop the steps that
        ' follow it.
        On Error Resume Next
        ' buttonup runs on every release, before the code checks which mouse button it was.
        buttonup(19)
        ' Queued window messages are processed before the menu logic runs.
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            ' whichbutton and editwhichbutton are set before the check, so both keep 19 even when
            ' the menu is then held back.
            whichbutton = 19
            editwhichbutton = 19
            ' MousePosition is in screen coordinates, and PointToClient converts it to form client
            ' coordinates. With the client origin at screen (100, 50) and the cursor at (340,
            ' 210), the result is (240, 160).
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' checkpassword is given the number just stored in whichbutton. If it raises an error,
            ' the assignment is skipped and pa keeps its default of 0.
            Dim pa As Integer = checkpassword(whichbutton)
            ' A result of 3 or 2 ends the handler without a menu; any other result, such as 0 or
            ' 1, goes on to show it.
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ' Show(Me, point) treats the point as relative to the form, which is why the cursor
            ' was converted to form coordinates; e.Location would be relative to the button
            ' instead.
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 20: buttonup always runs, and on a right release the number is
    ''' recorded and the menu may open.
    ''' </summary>
    Private Sub button20_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button20.MouseUp
        On Error Resume Next
        ' buttonup is given 20 whichever mouse button was released.
        buttonup(20)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            ' The number 20 is stored before checkpassword runs, so any routine reading
            ' whichbutton afterwards sees 20 whether or not the menu opens.
            whichbutton = 20
            editwhichbutton = 20
            ' The cursor is read before checkpassword runs, so the menu appears where the button
            ' was released.
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            Dim pa As Integer = checkpassword(whichbutton)
            ' A check result of 3 ends the handler here with no menu.
            If pa = 3 Then Exit Sub
            ' A check result of 2 also ends the handler here with no menu.
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ' With the form's client origin at screen (0, 30) and the cursor at (15, 45), the menu
            ' opens at form point (15, 15).
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 21; only a right release goes past buttonup.
    ''' </summary>
    Private Sub button21_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button21.MouseUp
        On Error Resume Next
        buttonup(21)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            ' Both fields get 21, so the same number is available to whatever reads either of
            ' them.
            whichbutton = 21
            editwhichbutton = 21
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' If checkpassword returns 1 for button 21, neither exit applies and ContextMenuStrip1
            ' is shown.
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 22; a left release stops after buttonup and DoEvents.
    ''' </summary>
    Private Sub button22_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button22.MouseUp
        On Error Resume Next
        buttonup(22)
        System.Windows.Forms.Application.DoEvents()

        ' This test uses e.Button from the release event, so a left release never reaches the menu
        ' code.
        If e.Button = MouseButtons.Right Then
            whichbutton = 22
            editwhichbutton = 22
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' If pa is 2, the handler ends at the second test and the menu stays closed, but
            ' whichbutton still holds 22.
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 23, with the same right-release path gated by checkpassword.
    ''' </summary>
    Private Sub button23_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button23.MouseUp
        On Error Resume Next
        buttonup(23)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            whichbutton = 23
            editwhichbutton = 23
            ' PointToClient accounts for where the form sits on screen, so the menu follows the
            ' cursor even after the form is moved.
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            Dim pa As Integer = checkpassword(whichbutton)
            ' If pa is 3, the first test ends the handler.
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 24; buttonup receives 24 before the mouse-button check.
    ''' </summary>
    Private Sub button24_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button24.MouseUp
        On Error Resume Next
        buttonup(24)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            whichbutton = 24
            ' editwhichbutton is set here only on a right release, so a left release on button 24
            ' leaves it unchanged.
            editwhichbutton = 24
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 25; a right release may open the menu at the cursor.
    ''' </summary>
    Private Sub button25_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button25.MouseUp
        On Error Resume Next
        buttonup(25)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            whichbutton = 25
            editwhichbutton = 25
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' A pa of 0 passes both tests, so the menu is shown for button 25.
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 26; buttonup is called with 26 on every release.
    ''' </summary>
    Private Sub button26_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button26.MouseUp
        On Error Resume Next
        buttonup(26)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            whichbutton = 26
            editwhichbutton = 26
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' Values of pa other than 2 and 3, negative ones included, all lead to the menu being
            ' shown.
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Release handler for button 27, the last of the release handlers here.
    ''' </summary>
    Private Sub button27_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button27.MouseUp
        On Error Resume Next
        buttonup(27)
        System.Windows.Forms.Application.DoEvents()

        If e.Button = MouseButtons.Right Then
            whichbutton = 27
            editwhichbutton = 27
            Dim LocationInForm As Point = Me.PointToClient(MousePosition)
            ' whichbutton, which now holds 27, is passed to checkpassword; the menu is shown
            ' unless the result is 2 or 3.
            Dim pa As Integer = checkpassword(whichbutton)
            If pa = 3 Then Exit Sub
            If pa = 2 Then Exit Sub
            Dim MenuPosition As Point = New Point(LocationInForm.X, LocationInForm.Y)
            ContextMenuStrip1.Show(Me, MenuPosition)
            Exit Sub
        End If
    End Sub

End Class
