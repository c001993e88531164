' Off permits late binding and implicit narrowing conversions in this partial file, so a type
' mismatch on an assignment only shows up at run time. With On Error Resume Next in each handler,
' such a failure is then skipped silently.
Option Strict Off
Option Explicit On
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Each handler below runs the same sequence for its own button number, bound through the
	''' Handles clause: release processing first, then, for the right button only, selection state,
	''' a password check and the context menu. The number appears five times: in the handler name,
	''' the Handles target, the buttonup argument, whichbutton and editwhichbutton. All five must
	''' agree when a handler is copied for a new button.
	''' </summary>
	Private Sub button28_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button28.MouseUp
		' Any run-time error in a statement below is ignored and execution moves to the next
		' statement, so a failure inside buttonup or checkpassword never stops the handler. If
		' checkpassword raises, pwor keeps its default 0, which passes both exit tests, and the
		' menu still opens.
		On Error Resume Next

		' buttonup runs for every released mouse button, whether left, middle or right. It runs
		' before any state below changes, so it sees whichbutton and editwhichbutton as earlier
		' events left them.
		Call buttonup(28)
		' DoEvents pumps pending window messages here, so repaints or other queued events raised
		' by buttonup are handled before the right-click path. Those events can run form code
		' re-entrantly before the next line.
		Application.DoEvents()
		' Only a right-button release goes on to selection and the menu; any other button ends the
		' handler after buttonup.
		If e.Button = MouseButtons.Right Then

			' Both fields are assigned before the password check, so after an early exit for code
			' 2 or 3 they already hold 28 rather than their earlier values.
			whichbutton = 28
			editwhichbutton = 28

			' MousePosition is read after DoEvents, in screen coordinates, and PointToClient turns
			' it into this form's client coordinates. With the client origin at screen (100, 200)
			' and the cursor at (350, 260), p is (250, 60).
			Dim p As Point = PointToClient(MousePosition)

			' The button number is passed explicitly, and the result is only compared with 3 and
			' 2; any other value, including 0 and 1, lets the menu open.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			' Codes 3 and 2 end the handler the same way: no menu is shown and editing is left
			' unchanged.
			If pwor = 2 Then
				Exit Sub
			End If

			' p2 is built from p's X and Y, so it is the same client point, and it is the one
			' handed to Show.
			Dim p2 As Point = New Point(p.X, p.Y)

			' Show with Me as the owner interprets p2 relative to this form, matching the
			' PointToClient conversion above. With p2 = (250, 60), the menu's corner lands 250
			' pixels right of and 60 pixels below the client area's top-left.
			ContextMenuStrip1.Show(Me, p2)

			' editing is cleared only on this path; left and middle releases and the two early
			' exits leave it as it was.
			editing = False

		End If

	End Sub

	Private Sub button29_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button29.MouseUp
		On Error Resume Next

		Call buttonup(29)
		Application.DoEvents()
		' A left release of button 29 stops here after buttonup(29) and DoEvents, and whichbutton
		' keeps whatever number an earlier right click stored.
		If e.Button = MouseButtons.Right Then

			whichbutton = 29
			editwhichbutton = 29

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button30_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button30.MouseUp
		On Error Resume Next

		Call buttonup(30)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 30
			editwhichbutton = 30

			Dim p As Point = PointToClient(MousePosition)

			' If checkpassword(30) returns 2, the handler leaves with whichbutton and
			' editwhichbutton already set to 30 and no menu shown.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button31_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button31.MouseUp
		On Error Resume Next

		Call buttonup(31)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 31
			editwhichbutton = 31

			' With the cursor at screen (500, 400) and the client origin at (120, 80), p becomes
			' (380, 320), and the menu opens there.
			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button32_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button32.MouseUp
		On Error Resume Next

		Call buttonup(32)
		Application.DoEvents()
		' A right release of button 32 is the only path in this handler that changes whichbutton,
		' editwhichbutton and editing.
		If e.Button = MouseButtons.Right Then

			whichbutton = 32
			editwhichbutton = 32

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button33_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button33.MouseUp
		On Error Resume Next

		Call buttonup(33)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 33
			editwhichbutton = 33

			Dim p As Point = PointToClient(MousePosition)

			' A return of 1 or 0 from checkpassword(33) passes both tests below and leads to the
			' menu.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button34_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button34.MouseUp
		' Errors are suppressed here as in the other handlers, so even a failing Show is followed
		' by editing being set to False.
		On Error Resume Next

		Call buttonup(34)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 34
			editwhichbutton = 34

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button35_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button35.MouseUp
		On Error Resume Next

		' buttonup(35) runs even when the right-click path later exits on a password code.
		Call buttonup(35)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 35
			editwhichbutton = 35

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button36_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button36.MouseUp
		On Error Resume Next

		Call buttonup(36)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 36
			editwhichbutton = 36

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			' Copying p into p2 leaves the coordinates unchanged; for example, (40, 15) stays (40,
			' 15).
			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button37_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button37.MouseUp
		On Error Resume Next

		Call buttonup(37)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 37
			editwhichbutton = 37

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			' Code 2 is tested after code 3, but both exits are identical, so swapping the two
			' tests changes nothing.
			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button38_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button38.MouseUp
		On Error Resume Next

		Call buttonup(38)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 38
			editwhichbutton = 38

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			' The menu opens for button 38 only after checkpassword(38) returned neither 2 nor 3,
			' and editwhichbutton is then also 38.
			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button39_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button39.MouseUp
		On Error Resume Next

		Call buttonup(39)
		' DoEvents comes before the right-button test, so messages are pumped on every release of
		' button 39, not only on right clicks.
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 39
			editwhichbutton = 39

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button40_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button40.MouseUp
		On Error Resume Next

		Call buttonup(40)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 40
			editwhichbutton = 40

			' If the form sits partly off screen, say with the client origin at (-50, 30) and the
			' cursor at (10, 90), p is (60, 60).
			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button41_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button41.MouseUp
		On Error Resume Next

		Call buttonup(41)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 41
			editwhichbutton = 41

			Dim p As Point = PointToClient(MousePosition)

			' The value goes into a local, so each release calls checkpassword(41) again rather
			' than reusing an earlier result.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button42_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button42.MouseUp
		On Error Resume Next

		Call buttonup(42)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 42
			editwhichbutton = 42

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			' editing keeps its prior value if the menu was not reached; after a right click on
			' button 42 that passed the check, it is False.
			editing = False

		End If

	End Sub

	Private Sub button43_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button43.MouseUp
		On Error Resume Next

		Call buttonup(43)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			' Both fields receive 43 together, so right after these two lines they are equal.
			whichbutton = 43
			editwhichbutton = 43

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button44_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button44.MouseUp
		On Error Resume Next

		Call buttonup(44)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 44
			editwhichbutton = 44

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			' Tracing checkpassword(44) = 3: this test matches, the handler exits, and editing
			' keeps the value it had before.
			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button45_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button45.MouseUp
		On Error Resume Next

		Call buttonup(45)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 45
			editwhichbutton = 45

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			' The owner passed to Show is the form itself, not button 45, which is why the point
			' was converted to form client coordinates rather than the button's.
			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button46_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button46.MouseUp
		On Error Resume Next

		' The argument 46 matches this handler's Handles target; a mismatch would run buttonup for
		' a different button than the one released.
		Call buttonup(46)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 46
			editwhichbutton = 46

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button47_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button47.MouseUp
		On Error Resume Next

		Call buttonup(47)
		Application.DoEvents()
		' Middle-button releases of button 47 fail this test and end after buttonup and DoEvents.
		If e.Button = MouseButtons.Right Then

			whichbutton = 47
			editwhichbutton = 47

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button48_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button48.MouseUp
		On Error Resume Next

		Call buttonup(48)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 48
			editwhichbutton = 48

			' A cursor at screen (1024, 768) with the client origin at (1000, 700) gives p = (24,
			' 68).
			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button49_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button49.MouseUp
		On Error Resume Next

		Call buttonup(49)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			' Because whichbutton is set before the call, checkpassword receives 49 through its
			' argument.
			whichbutton = 49
			editwhichbutton = 49

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button50_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button50.MouseUp
		On Error Resume Next

		Call buttonup(50)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 50
			editwhichbutton = 50

			Dim p As Point = PointToClient(MousePosition)

			' Values 2 and 3 block the menu for button 50; every other Integer result opens it.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button51_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button51.MouseUp
		' Because errors are resumed, if PointToClient fails, p stays at its default (0, 0) and
		' the menu opens at the client area's top-left.
		On Error Resume Next

		Call buttonup(51)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 51
			editwhichbutton = 51

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button52_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button52.MouseUp
		On Error Resume Next

		Call buttonup(52)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 52
			editwhichbutton = 52

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			' p2 equals p, so for button 52 a point of (200, 10) opens the menu 200 pixels right
			' of and 10 pixels below the client corner.
			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button53_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button53.MouseUp
		On Error Resume Next

		' buttonup(53) is reached for left, middle and right releases alike, before the button is
		' checked.
		Call buttonup(53)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 53
			editwhichbutton = 53

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button54_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button54.MouseUp
		On Error Resume Next

		Call buttonup(54)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 54
			editwhichbutton = 54

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			' No other value is tested, so with checkpassword(54) returning 4 the menu still
			' opens.
			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button55_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button55.MouseUp
		On Error Resume Next

		Call buttonup(55)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 55
			' editwhichbutton receives the same 55 as whichbutton, but only whichbutton is passed
			' to checkpassword.
			editwhichbutton = 55

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button56_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button56.MouseUp
		On Error Resume Next

		Call buttonup(56)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 56
			editwhichbutton = 56

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			' Once the menu for button 56 has been shown, editing is False regardless of its value
			' before the right click.
			editing = False

		End If

	End Sub

	Private Sub button57_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button57.MouseUp
		On Error Resume Next

		Call buttonup(57)
		' Pumping messages here lets pending paint work caused by buttonup(57) run before any menu
		' appears.
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 57
			editwhichbutton = 57

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button58_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button58.MouseUp
		On Error Resume Next

		Call buttonup(58)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 58
			editwhichbutton = 58

			' A cursor at (300, 300) with the client origin at (300, 250) gives p = (0, 50), on
			' the left edge of the client area.
			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button59_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button59.MouseUp
		On Error Resume Next

		Call buttonup(59)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 59
			editwhichbutton = 59

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			' Code 3 for button 59 exits before code 2 is tested; either way the menu stays
			' closed.
			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button60_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button60.MouseUp
		On Error Resume Next

		Call buttonup(60)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 60
			editwhichbutton = 60

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			' With Me as the owner, the menu appears at p2 in form coordinates even though the
			' click was on button 60.
			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button61_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button61.MouseUp
		On Error Resume Next

		Call buttonup(61)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			' whichbutton is overwritten with 61 on every right release, replacing any number set
			' by an earlier handler.
			whichbutton = 61
			editwhichbutton = 61

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button62_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button62.MouseUp
		On Error Resume Next

		Call buttonup(62)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 62
			editwhichbutton = 62

			Dim p As Point = PointToClient(MousePosition)

			' The result for 62 is tested immediately, and nothing between the call and the tests
			' can change pwor.
			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button63_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button63.MouseUp
		' A failure anywhere below is skipped, so the handler for button 63 returns normally to
		' the event source without propagating an error.
		On Error Resume Next

		Call buttonup(63)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 63
			editwhichbutton = 63

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button64_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button64.MouseUp
		On Error Resume Next

		Call buttonup(64)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 64
			editwhichbutton = 64

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			' The menu opens at the converted cursor point, such as (75, 120) when the cursor is
			' at screen (175, 220) and the client origin at (100, 100).
			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button65_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button65.MouseUp
		On Error Resume Next

		Call buttonup(65)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 65
			editwhichbutton = 65

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			' If checkpassword(65) returns 3, nothing after this line runs, and whichbutton and
			' editwhichbutton stay 65.
			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button66_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button66.MouseUp
		On Error Resume Next

		' buttonup(66) runs before the right-button test, so it also runs for releases that end
		' without a menu.
		Call buttonup(66)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 66
			editwhichbutton = 66

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button67_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button67.MouseUp
		On Error Resume Next

		Call buttonup(67)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 67
			editwhichbutton = 67

			' p comes from the live cursor position after DoEvents, not from e.X and e.Y, which
			' are relative to button 67.
			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button68_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button68.MouseUp
		On Error Resume Next

		Call buttonup(68)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			' Both assignments take effect even if the password check then blocks the menu for
			' button 68.
			whichbutton = 68
			editwhichbutton = 68

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			editing = False

		End If

	End Sub

	Private Sub button69_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button69.MouseUp
		On Error Resume Next

		Call buttonup(69)
		Application.DoEvents()
		If e.Button = MouseButtons.Right Then

			whichbutton = 69
			editwhichbutton = 69

			Dim p As Point = PointToClient(MousePosition)

			Dim pwor As Integer = checkpassword(whichbutton)

			If pwor = 3 Then
				Exit Sub
			End If

			If pwor = 2 Then
				Exit Sub
			End If

			Dim p2 As Point = New Point(p.X, p.Y)

			ContextMenuStrip1.Show(Me, p2)

			' For the last button handled here, 69, editing is cleared only when the menu was
			' shown.
			editing = False

		End If

	End Sub

End Class
