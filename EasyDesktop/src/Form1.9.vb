' Handles the main form's menu-button commands: inserting an empty button on the current page,
' resetting one button's colours to the defaults in settings.dat, and drag, drop and hover on
' buttons 19 to 23. Every handler turns currentpage into an offset of 72 per page, so a page-local
' button number becomes a slot in shared arrays of 1296 entries (18 pages of 72). Drops carrying
' text are read as a slot number and either launch the button or move that slot through
' dropmenuitem. Other drops are read as shell items and passed to dofiledrop. Edits write whole
' arrays back to .dat files under mainpath and then call drawmenu to repaint.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.ComTypes
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports Telerik.WinControls

Partial Public Class Form1
	Inherits XtraForm

	''' <summary>
	''' Opens a gap at the clicked slot. It finds the first empty title after the slot, moves each
	''' entry between the slot and that empty one up by one through dropmenuitem, then clears the
	''' slot. Example: page 2, button 5 gives slot 77; if menutitle(80) is empty, the moves are
	''' 79→80, 78→79 and 77→78, and then 77 is cleared.
	''' </summary>
	Private Sub InsertButtonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertButtonToolStripMenuItem.Click
		Dim tempfile As String
		Dim j As Integer
		Dim tempstring As String
		Dim m As Integer

		' With Resume Next, a failing array access or file write moves on to the next statement
		' instead of stopping the insert.
		On Error Resume Next

		If currentpage = 1 Then tempfile = mainpath & "\page1.dat"
		If currentpage = 2 Then tempfile = mainpath & "\page2.dat"
		If currentpage = 3 Then tempfile = mainpath & "\page3.dat"
		If currentpage = 4 Then tempfile = mainpath & "\page4.dat"
		If currentpage = 5 Then tempfile = mainpath & "\page5.dat"
		If currentpage = 6 Then tempfile = mainpath & "\page6.dat"
		If currentpage = 7 Then tempfile = mainpath & "\page7.dat"
		If currentpage = 8 Then tempfile = mainpath & "\page8.dat"
		If currentpage = 9 Then tempfile = mainpath & "\page9.dat"
		If currentpage = 10 Then tempfile = mainpath & "\page10.dat"
		If currentpage = 11 Then tempfile = mainpath & "\page11.dat"
		If currentpage = 12 Then tempfile = mainpath & "\page12.dat"
		If currentpage = 13 Then tempfile = mainpath & "\page13.dat"
		If currentpage = 14 Then tempfile = mainpath & "\page14.dat"
		If currentpage = 15 Then tempfile = mainpath & "\page15.dat"
		If currentpage = 16 Then tempfile = mainpath & "\page16.dat"
		If currentpage = 17 Then tempfile = mainpath & "\page17.dat"
		If currentpage = 18 Then tempfile = mainpath & "\page18.dat"

		' m is 72 × (currentpage − 1). A page outside 1 to 18 leaves m at 0, which points at page
		' 1's slots.
		If currentpage = 1 Then m = 0
		If currentpage = 2 Then m = 72
		If currentpage = 3 Then m = 144
		If currentpage = 4 Then m = 216
		If currentpage = 5 Then m = 288
		If currentpage = 6 Then m = 360
		If currentpage = 7 Then m = 432
		If currentpage = 8 Then m = 504
		If currentpage = 9 Then m = 576
		If currentpage = 10 Then m = 648
		If currentpage = 11 Then m = 720
		If currentpage = 12 Then m = 792
		If currentpage = 13 Then m = 864
		If currentpage = 14 Then m = 936
		If currentpage = 15 Then m = 1008
		If currentpage = 16 Then m = 1080
		If currentpage = 17 Then m = 1152
		If currentpage = 18 Then m = 1224

		' Example: page 3, button 10 gives 144 + 10 = 154.
		currentitem = editwhichbutton + m

		' Slot 1296 is the last one (page 18, button 72), so there is no later slot to shift into.
		If currentitem = 1296 Then
			MsgBox("Menu button could not be inserted.", MsgBoxStyle.Critical, "EasyDesktop")
			Exit Sub
		End If

		' Finds the first empty title after the slot, which is the one the shift can fill.
		For j = currentitem + 1 To 1296
			If menutitle(j) = "" Then
				Exit For
			End If
		Next j

		' When the loop finishes without Exit For, j ends at 1297, which means every later slot is
		' taken.
		If j = 1297 Then
			MsgBox("Menu button could not be inserted.", MsgBoxStyle.Critical, "EasyDesktop")
			Exit Sub
		End If

		Me.Cursor = Cursors.WaitCursor
		' sorting is set before the moves and reset after drawmenu. createcache is set to 1 here,
		' while the drop handlers set it to 0 before calling dropmenuitem.
		sorting = 1
		createcache = 1
		' Works backwards from the empty slot so each target has already been copied onward before
		' it is written. Going forwards, the first move would overwrite an entry that had not
		' moved yet.
		For m = j To currentitem + 1 Step -1
			dropsource = m - 1
			droptarget2 = m
			dropmenuitem()
		Next m
		' The clicked slot now holds a copy of the entry that moved to the next slot, so it is
		' emptied to become the new button.
		clearitem(currentitem)

		' Each file holds a whole array written in binary on file number 1. All eight are
		' rewritten so the parallel arrays stay at the same indices on disk after the shift.
		FileOpen(1, mainpath & "\title.dat", OpenMode.Binary)
		FilePut(1, menutitle)
		FileClose(1)
		FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
		FilePut(1, icons)
		FileClose(1)
		FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
		FilePut(1, menubackcolor)
		FileClose(1)
		FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
		FilePut(1, menutextcolor)
		FileClose(1)
		FileOpen(1, mainpath & "\center.dat", OpenMode.Binary)
		FilePut(1, menucenter)
		FileClose(1)
		FileOpen(1, mainpath & "\desc.dat", OpenMode.Binary)
		FilePut(1, descriptions)
		FileClose(1)
		FileOpen(1, mainpath & "\hide.dat", OpenMode.Binary)
		FilePut(1, menuhide)
		FileClose(1)
		FileOpen(1, mainpath & "\startups.dat", OpenMode.Binary)
		FilePut(1, startups)
		FileClose(1)

		' Repaints the page before sorting is cleared.
		drawmenu()
		sorting = 0
		Me.Cursor = Cursors.Default

	End Sub

	''' <summary>
	''' Copies the default text and back colours from the [main] section of settings.dat into the
	''' clicked slot. It saves them both to the shared colour files and to that button's section of
	''' the page's own .dat file.
	''' </summary>
	Private Sub SetToDefaultColorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetToDefaultColorsToolStripMenuItem.Click
		Dim mfile As String
		Dim ret As Object
		Dim buf, tempvar As String
		Dim temp, tempback As String
		Dim j As Integer

		' sub to set menu item to default color

		On Error Resume Next

		' mfile is the per-page file written further down. A page outside 1 to 18 leaves it unset.
		If currentpage = 1 Then mfile = mainpath & "\page1.dat"
		If currentpage = 2 Then mfile = mainpath & "\page2.dat"
		If currentpage = 3 Then mfile = mainpath & "\page3.dat"
		If currentpage = 4 Then mfile = mainpath & "\page4.dat"
		If currentpage = 5 Then mfile = mainpath & "\page5.dat"
		If currentpage = 6 Then mfile = mainpath & "\page6.dat"
		If currentpage = 7 Then mfile = mainpath & "\page7.dat"
		If currentpage = 8 Then mfile = mainpath & "\page8.dat"
		If currentpage = 9 Then mfile = mainpath & "\page9.dat"
		If currentpage = 10 Then mfile = mainpath & "\page10.dat"
		If currentpage = 11 Then mfile = mainpath & "\page11.dat"
		If currentpage = 12 Then mfile = mainpath & "\page12.dat"
		If currentpage = 13 Then mfile = mainpath & "\page13.dat"
		If currentpage = 14 Then mfile = mainpath & "\page14.dat"
		If currentpage = 15 Then mfile = mainpath & "\page15.dat"
		If currentpage = 16 Then mfile = mainpath & "\page16.dat"
		If currentpage = 17 Then mfile = mainpath & "\page17.dat"
		If currentpage = 18 Then mfile = mainpath & "\page18.dat"

		If currentpage = 1 Then j = 0
		If currentpage = 2 Then j = 72
		If currentpage = 3 Then j = 144
		If currentpage = 4 Then j = 216
		If currentpage = 5 Then j = 288
		If currentpage = 6 Then j = 360
		If currentpage = 7 Then j = 432
		If currentpage = 8 Then j = 504
		If currentpage = 9 Then j = 576
		If currentpage = 10 Then j = 648
		If currentpage = 11 Then j = 720
		If currentpage = 12 Then j = 792
		If currentpage = 13 Then j = 864
		If currentpage = 14 Then j = 936
		If currentpage = 15 Then j = 1008
		If currentpage = 16 Then j = 1080
		If currentpage = 17 Then j = 1152
		If currentpage = 18 Then j = 1224

		currentitem = editwhichbutton + j

		' GetPrivateProfileString fills the 1024-space buffer and returns how many characters it
		' copied, so Left keeps only the value. If the key is missing, the value is "0". The
		' buffer is reset before the second read so no text from the first value is left over.
		buf = Space(1024)
		ret = GetPrivateProfileString("main", "defaulttext", "0", buf, 1024, mainpath & "\settings.dat")
		temp = Strings.Left(buf, ret)
		buf = Space(1024)
		ret = GetPrivateProfileString("main", "defaultback", "0", buf, 1024, mainpath & "\settings.dat")
		tempback = Strings.Left(buf, ret)

		' The colour arrays are indexed by the global slot, not by the page-local button number.
		menutextcolor(currentitem) = temp
		menubackcolor(currentitem) = tempback

		' Only the two colour arrays changed, so only their files are rewritten.
		FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
		FilePut(1, menubackcolor)
		FileClose(1)
		FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
		FilePut(1, menutextcolor)
		FileClose(1)

		tempvar = temp
		' The page file's section is named by the page-local number (button 7 gives section "7"),
		' unlike the arrays, which use the global slot.
		ret = WritePrivateProfileString(Format(editwhichbutton, "#"), "textcolor", tempvar, mfile)
		tempvar = tempback
		ret = WritePrivateProfileString(Format(editwhichbutton, "#"), "backcolor", tempvar, mfile)

		drawmenu()
	End Sub
	''' <summary>
	''' A drop on button 19. Text data is a slot number from a button's MouseDown drag. If it equals
	''' this button's own slot, the button was pressed and released on itself, so it is launched.
	''' Any other number moves that slot onto this one. Text that is not numeric is ignored. Any
	''' other data is read as shell items and handed to dofiledrop, with droppingon set to the
	''' page-local number.
	''' </summary>
	Private Sub button19_DragDrop(sender As Object, e As DragEventArgs) Handles button19.DragDrop
		Dim j As Integer
		Dim m As Integer

		' Any error jumps to DropFailed, which ends the handler without a message.
		On Error GoTo DropFailed

		' Restores the raised look first; DoEvents lets it repaint before the drop work starts.
		buttonup(19)
		Application.DoEvents()

		If e.Data.GetDataPresent(DataFormats.Text) Then
			If currentpage = 1 Then m = 0
			If currentpage = 2 Then m = 72
			If currentpage = 3 Then m = 144
			If currentpage = 4 Then m = 216
			If currentpage = 5 Then m = 288
			If currentpage = 6 Then m = 360
			If currentpage = 7 Then m = 432
			If currentpage = 8 Then m = 504
			If currentpage = 9 Then m = 576
			If currentpage = 10 Then m = 648
			If currentpage = 11 Then m = 720
			If currentpage = 12 Then m = 792
			If currentpage = 13 Then m = 864
			If currentpage = 14 Then m = 936
			If currentpage = 15 Then m = 1008
			If currentpage = 16 Then m = 1080
			If currentpage = 17 Then m = 1152
			If currentpage = 18 Then m = 1224

			' Example: on page 2, this button's slot is 19 + 72 = 91, compared as the text "91".
			If Format(19 + m, "#") = e.Data.GetData(DataFormats.Text) Then
				launchwhat = 19 + m
				launch()
			ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
				dropsource = Val(e.Data.GetData(DataFormats.Text))
				droptarget2 = 19 + m
				createcache = 0
				dropmenuitem()
			End If
		Else
			ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
			droppingon = 19
			dofiledrop()
		End If
        ' Keeps the normal path from running into the error label.
        Exit Sub
DropFailed:
	End Sub
	''' <summary>
	''' Text drags get Move, which matches the effect MouseDown offers. Shell item lists take
	''' whatever the source allows. Any other data keeps the default effect of None, so it cannot be
	''' dropped.
	''' </summary>
	Private Sub button19_DragEnter(sender As Object, e As DragEventArgs) Handles button19.DragEnter
		On Error Resume Next

		If e.Data.GetDataPresent(DataFormats.Text) Then
			e.Effect = DragDropEffects.Move
		ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
			e.Effect = e.AllowedEffect
		End If

	End Sub
	''' <summary>
	''' Draws the pressed look, then starts a drag that carries this button's global slot as text.
	''' DoDragDrop runs until the mouse is released, so a plain click ends as a drop on the same
	''' button, and button19_DragDrop launches it. A right click returns before the drag starts.
	''' </summary>
	Private Sub button19_MouseDown(sender As Object, e As MouseEventArgs) Handles button19.MouseDown
		Dim m As Integer

		On Error Resume Next

		buttondown(19)
		Application.DoEvents()

		If e.Button = MouseButtons.Right Then Exit Sub

		If currentpage = 1 Then m = 0
		If currentpage = 2 Then m = 72
		If currentpage = 3 Then m = 144
		If currentpage = 4 Then m = 216
		If currentpage = 5 Then m = 288
		If currentpage = 6 Then m = 360
		If currentpage = 7 Then m = 432
		If currentpage = 8 Then m = 504
		If currentpage = 9 Then m = 576
		If currentpage = 10 Then m = 648
		If currentpage = 11 Then m = 720
		If currentpage = 12 Then m = 792
		If currentpage = 13 Then m = 864
		If currentpage = 14 Then m = 936
		If currentpage = 15 Then m = 1008
		If currentpage = 16 Then m = 1080
		If currentpage = 17 Then m = 1152
		If currentpage = 18 Then m = 1224

		' Example: page 4 gives 19 + 216 = 235, sent as "235".
		button19.DoDragDrop(Format(19 + m, "#"), DragDropEffects.Move)

	End Sub
	''' <summary>
	''' Hovering records button 19 and calls greeting. Bar2_MouseMove records 0 when the pointer is
	''' over the bar instead.
	''' </summary>
	Private Sub button19_MouseMove(sender As Object, e As MouseEventArgs) Handles button19.MouseMove
		On Error Resume Next

		greetingbutton = 19
		greeting()

	End Sub
	Private Sub Bar1_ItemClick(sender As Object, e As EventArgs) Handles Bar1.ItemClick

	End Sub
	Private Sub Bar2_MouseMove(sender As Object, e As MouseEventArgs) Handles Bar2.MouseMove
		On Error Resume Next

		greetingbutton = 0
		greeting()
	End Sub
	''' <summary>
	''' Works the same way as button19_DragDrop for button 20. On page 18 its slot is 20 + 1224 =
	''' 1244.
	''' </summary>
	Private Sub button20_DragDrop(sender As Object, e As DragEventArgs) Handles button20.DragDrop
		Dim j As Integer
		Dim m As Integer

		On Error GoTo DropFailed

		buttonup(20)
		Application.DoEvents()

		If e.Data.GetDataPresent(DataFormats.Text) Then
			If currentpage = 1 Then m = 0
			If currentpage = 2 Then m = 72
			If currentpage = 3 Then m = 144
			If currentpage = 4 Then m = 216
			If currentpage = 5 Then m = 288
			If currentpage = 6 Then m = 360
			If currentpage = 7 Then m = 432
			If currentpage = 8 Then m = 504
			If currentpage = 9 Then m = 576
			If currentpage = 10 Then m = 648
			If currentpage = 11 Then m = 720
			If currentpage = 12 Then m = 792
			If currentpage = 13 Then m = 864
			If currentpage = 14 Then m = 936
			If currentpage = 15 Then m = 1008
			If currentpage = 16 Then m = 1080
			If currentpage = 17 Then m = 1152
			If currentpage = 18 Then m = 1224

			If Format(20 + m, "#") = e.Data.GetData(DataFormats.Text) Then
				launchwhat = 20 + m
				launch()
			ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
				dropsource = Val(e.Data.GetData(DataFormats.Text))
				droptarget2 = 20 + m
				createcache = 0
				dropmenuitem()
			End If
		Else
			ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
			droppingon = 20
			dofiledrop()
		End If
        Exit Sub
DropFailed:
	End Sub
	''' <summary>
	''' Works the same way as button19_DragDrop for button 21. On page 1 its slot is simply 21.
	''' </summary>
	Private Sub button21_DragDrop(sender As Object, e As DragEventArgs) Handles button21.DragDrop
		Dim j As Integer
		Dim m As Integer

		On Error GoTo DropFailed

		buttonup(21)
		Application.DoEvents()

		If e.Data.GetDataPresent(DataFormats.Text) Then
			If currentpage = 1 Then m = 0
			If currentpage = 2 Then m = 72
			If currentpage = 3 Then m = 144
			If currentpage = 4 Then m = 216
			If currentpage = 5 Then m = 288
			If currentpage = 6 Then m = 360
			If currentpage = 7 Then m = 432
			If currentpage = 8 Then m = 504
			If currentpage = 9 Then m = 576
			If currentpage = 10 Then m = 648
			If currentpage = 11 Then m = 720
			If currentpage = 12 Then m = 792
			If currentpage = 13 Then m = 864
			If currentpage = 14 Then m = 936
			If currentpage = 15 Then m = 1008
			If currentpage = 16 Then m = 1080
			If currentpage = 17 Then m = 1152
			If currentpage = 18 Then m = 1224

			If Format(21 + m, "#") = e.Data.GetData(DataFormats.Text) Then
				launchwhat = 21 + m
				launch()
			ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
				dropsource = Val(e.Data.GetData(DataFormats.Text))
				droptarget2 = 21 + m
				createcache = 0
				dropmenuitem()
			End If
		Else
			ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
			droppingon = 21
			dofiledrop()
		End If
        Exit Sub
DropFailed:
	End Sub
	''' <summary>
	''' Works the same way as button19_DragDrop for button 22. On page 5 its slot is 22 + 288 = 310.
	''' </summary>
	Private Sub button22_DragDrop(sender As Object, e As DragEventArgs) Handles button22.DragDrop
		Dim j As Integer
		Dim m As Integer

		On Error GoTo DropFailed

		buttonup(22)
		Application.DoEvents()


		If e.Data.GetDataPresent(DataFormats.Text) Then
			If currentpage = 1 Then m = 0
			If currentpage = 2 Then m = 72
			If currentpage = 3 Then m = 144
			If currentpage = 4 Then m = 216
			If currentpage = 5 Then m = 288
			If currentpage = 6 Then m = 360
			If currentpage = 7 Then m = 432
			If currentpage = 8 Then m = 504
			If currentpage = 9 Then m = 576
			If currentpage = 10 Then m = 648
			If currentpage = 11 Then m = 720
			If currentpage = 12 Then m = 792
			If currentpage = 13 Then m = 864
			If currentpage = 14 Then m = 936
			If currentpage = 15 Then m = 1008
			If currentpage = 16 Then m = 1080
			If currentpage = 17 Then m = 1152
			If currentpage = 18 Then m = 1224

			If Format(22 + m, "#") = e.Data.GetData(DataFormats.Text) Then
				launchwhat = 22 + m
				launch()
			ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
				dropsource = Val(e.Data.GetData(DataFormats.Text))
				droptarget2 = 22 + m
				createcache = 0
				dropmenuitem()
			End If
		Else
			ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
			droppingon = 22
			dofiledrop()
		End If
        Exit Sub
DropFailed:
	End Sub
	''' <summary>
	''' Works the same way as button19_DragDrop for button 23. On page 10 its slot is 23 + 648 =
	''' 671.
	''' </summary>
	Private Sub button23_DragDrop(sender As Object, e As DragEventArgs) Handles button23.DragDrop
		Dim j As Integer
		Dim m As Integer

		On Error GoTo DropFailed

		buttonup(23)
		Application.DoEvents()


		If e.Data.GetDataPresent(DataFormats.Text) Then
			If currentpage = 1 Then m = 0
			If currentpage = 2 Then m = 72
			If currentpage = 3 Then m = 144
			If currentpage = 4 Then m = 216
			If currentpage = 5 Then m = 288
			If currentpage = 6 Then m = 360
			If currentpage = 7 Then m = 432
			If currentpage = 8 Then m = 504
			If currentpage = 9 Then m = 576
			If currentpage = 10 Then m = 648
			If currentpage = 11 Then m = 720
			If currentpage = 12 Then m = 792
			If currentpage = 13 Then m = 864
			If currentpage = 14 Then m = 936
			If currentpage = 15 Then m = 1008
			If currentpage = 16 Then m = 1080
			If currentpage = 17 Then m = 1152
			If currentpage = 18 Then m = 1224

			If Format(23 + m, "#") = e.Data.GetData(DataFormats.Text) Then
				launchwhat = 23 + m
				launch()
			ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
				dropsource = Val(e.Data.GetData(DataFormats.Text))
				droptarget2 = 23 + m
				createcache = 0
				dropmenuitem()
			End If
		Else
			ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
			droppingon = 23
			dofiledrop()
		End If
        ' Keeps the normal path from running into the empty error label.
        Exit Sub
DropFailed:
	End Sub
End Class
