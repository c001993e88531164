' Handles drops onto buttons 48 through 59 and turns each one into a launch, a slot move or a
' shell file drop. Every handler follows the same path: it calls buttonup with its own button
' number, lets pending messages run, then branches on whether the dropped data offers a text
' format. Text is read as a slot number on a layout of 72 slots per page, where the slot under a
' button is its number plus 72 times one less than currentpage. Dropping a button's own slot
' number launches it, and any other number is handed on as a move, while non-text data is wrapped
' as shell objects. The called routines take no arguments, so each handler passes data through
' form fields (launchwhat, dropsource, droptarget2, createcache, ShellObj, droppingon) and always
' assigns them before the call.
Imports Microsoft.Win32
Imports DevExpress.XtraBars.Docking2010.Dragging
Imports Microsoft.WindowsAPICodePack.Shell
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The slot under this button runs from 48 on page 1 to 48 + 1224 = 1272 on page 18. For
    ''' example, on page 2 the text "120" launches slot 120, while the text "48" moves slot 48 onto
    ''' slot 120.
    ''' </summary>
    Private Sub button48_DragDrop(sender As Object, e As DragEventArgs) Handles button48.DragDrop
        ' Any runtime error sends execution to DropFailed, which ends the handler, so no later
        ' step runs with values left over from before the error.
        On Error GoTo DropFailed
        ' buttonup runs before the data is looked at, so it happens for text drops and file drops
        ' alike.
        buttonup(48)
        ' Handles pending window messages before the drop work starts. Other form code can run
        ' during this call, so shared fields such as currentpage are read only after it returns.
        System.Windows.Forms.Application.DoEvents()
        ' ofset starts at 0 and is set only for pages 1 to 18. Any other currentpage leaves it at
        ' 0, so the handler then acts on slot 48 as if on page 1.
        Dim ofset As Integer
        ' Text takes priority: data offering both text and file formats follows the slot path. The
        ' shell path is reached only when no text format is present.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Each page spans 72 slots, so ofset is 72 times (currentpage - 1). Page 5 gives 72 *
            ' 4 = 288, and this button then stands for slot 336. At most one of these tests
            ' matches.
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' Format with "#" writes the integer as plain digits, so 48 + 144 becomes "192". The
            ' comparison is on text: "192" matches, but "0192" or " 192" does not and falls
            ' through to the numeric branch with dropsource equal to droptarget2.
            If Format(48 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' launch takes no arguments and gets the absolute slot through launchwhat, so the
                ' field has to be set before the call.
                launchwhat = 48 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val reads the text, which is a number here, and CInt rounds it to a whole slot
                ' number. Every numeric text drop that is not an exact self-match therefore reaches
                ' dropmenuitem; other text moves nothing.
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                ' droptarget2 gets the page-adjusted slot, while dropsource is whatever number the
                ' text held, which may lie on any page. For example, text "5" dropped here on page
                ' 2 sets dropsource 5 and droptarget2 120.
                droptarget2 = 48 + ofset
                ' createcache is set to 0 before every dropmenuitem call in these handlers.
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' The WinForms data object is cast to the COM IDataObject interface that
            ' ShellObjectCollection.FromDataObject accepts. The resulting collection is left in
            ' the shared ShellObj field for dofiledrop.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon gets the bare button number 48 with no page offset, unlike droptarget2 on
            ' the text path. A file drop here therefore reports 48 on every page.
            droppingon = 48
            dofiledrop()
        End If
        Exit Sub
' The label holds no statements, so a failed drop shows nothing. Fields assigned before the error,
' such as launchwhat or dropsource, keep their new values.
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as the button 48 handler with base 49. Its slots are 49, 121, 193 and so on, up
    ''' to 1273 on page 18.
    ''' </summary>
    Private Sub button49_DragDrop(sender As Object, e As DragEventArgs) Handles button49.DragDrop
        ' The handler stays active while buttonup, launch, dropmenuitem and dofiledrop run. An
        ' error they raise without a handler of their own also lands at DropFailed.
        On Error GoTo DropFailed
        buttonup(49)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(49 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 49 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' CInt rounds halves to even, so text "49.5" gives dropsource 50 while "48.5"
                ' gives 48.
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 49 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' Bare button number again: 49 on every page.
            droppingon = 49
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 50: page 1 is slot 50, and page 10 is 50 + 648 = 698.
    ''' </summary>
    Private Sub button50_DragDrop(sender As Object, e As DragEventArgs) Handles button50.DragDrop
        On Error GoTo DropFailed
        buttonup(50)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' Text "50.0" is not equal to "50", so on page 1 it does not launch. It takes the
            ' numeric branch instead, making dropsource and droptarget2 both 50.
            If Format(50 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 50 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 50 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 50 regardless of currentpage.
            droppingon = 50
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 51. The last handled page has ofset 72 * 17 = 1224, which gives slot 1275.
    ''' </summary>
    Private Sub button51_DragDrop(sender As Object, e As DragEventArgs) Handles button51.DragDrop
        On Error GoTo DropFailed
        buttonup(51)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(51 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 51 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' IsNumeric also accepts text beyond Integer range, such as "1e20". CInt then
                ' overflows and the handler jumps to DropFailed before droptarget2 or dropmenuitem
                ' are touched.
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 51 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 51
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 52: on page 7 ofset is 432 and the slot is 484.
    ''' </summary>
    Private Sub button52_DragDrop(sender As Object, e As DragEventArgs) Handles button52.DragDrop
        On Error GoTo DropFailed
        buttonup(52)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' A match here needs the exact digit string for slot 52 + ofset, so on page 7 only
            ' "484" launches.
            If Format(52 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 52 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 52 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 52 on every page.
            droppingon = 52
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    Private Sub button53_ControlAdded(sender As Object, e As ControlEventArgs) Handles button53.ControlAdded

    End Sub
    ''' <summary>
    ''' Base 53: page 12 gives 53 + 72 * 11 = 845.
    ''' </summary>
    Private Sub button53_DragDrop(sender As Object, e As DragEventArgs) Handles button53.DragDrop
        On Error GoTo DropFailed
        buttonup(53)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' GetData is read as text here because GetDataPresent(DataFormats.Text) was true just
            ' above.
            If Format(53 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 53 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 53 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 53 without the page offset.
            droppingon = 53
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 54: page 3 gives slot 198.
    ''' </summary>
    Private Sub button54_DragDrop(sender As Object, e As DragEventArgs) Handles button54.DragDrop
        On Error GoTo DropFailed
        buttonup(54)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(54 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 54 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' GetData for the text format is called up to three times per drop here: for the
                ' comparison, for IsNumeric and for Val. Each call reads the same dropped text.
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 54 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 54, the bare button number.
            droppingon = 54
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 55: page 18 gives 55 + 1224 = 1279.
    ''' </summary>
    Private Sub button55_DragDrop(sender As Object, e As DragEventArgs) Handles button55.DragDrop
        On Error GoTo DropFailed
        buttonup(55)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' On page 1 only the text "55" matches; any other numeric text is treated as a source
            ' slot to move here.
            If Format(55 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 55 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 55 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 55
            ' dofiledrop is reached only when the drop offers no text format, with ShellObj and
            ' droppingon already set.
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 56: page 4 gives slot 272.
    ''' </summary>
    Private Sub button56_DragDrop(sender As Object, e As DragEventArgs) Handles button56.DragDrop
        On Error GoTo DropFailed
        buttonup(56)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            ' On page 4, text "272" launches this slot, while text "56" moves slot 56 onto slot
            ' 272.
            If Format(56 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 56 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 56 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 56 on every page.
            droppingon = 56
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 57: page 9 has ofset 576, which gives slot 633.
    ''' </summary>
    Private Sub button57_DragDrop(sender As Object, e As DragEventArgs) Handles button57.DragDrop
        On Error GoTo DropFailed
        buttonup(57)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(57 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 57 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 57 + ofset
                ' createcache is cleared before the move call here, as in the other handlers.
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 57 with no page offset.
            droppingon = 57
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Base 58: page 15 has ofset 1008, which gives slot 1066.
    ''' </summary>
    Private Sub button58_DragDrop(sender As Object, e As DragEventArgs) Handles button58.DragDrop
        On Error GoTo DropFailed
        buttonup(58)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Pages past 18 fall through every test here, so a drop on page 19 compares against
            ' slot 58.
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(58 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 58 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                droptarget2 = 58 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 58 on every page.
            droppingon = 58
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Last handler in this group, with base 59 and slots 59 through 1283. Buttons 48 to 59 are 12
    ''' consecutive positions within each 72-slot page.
    ''' </summary>
    Private Sub button59_DragDrop(sender As Object, e As DragEventArgs) Handles button59.DragDrop
        On Error GoTo DropFailed
        buttonup(59)
        System.Windows.Forms.Application.DoEvents()
        Dim ofset As Integer
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then ofset = 0
            If currentpage = 2 Then ofset = 72
            If currentpage = 3 Then ofset = 72 * 2
            If currentpage = 4 Then ofset = 72 * 3
            If currentpage = 5 Then ofset = 72 * 4
            If currentpage = 6 Then ofset = 72 * 5
            If currentpage = 7 Then ofset = 72 * 6
            If currentpage = 8 Then ofset = 72 * 7
            If currentpage = 9 Then ofset = 72 * 8
            If currentpage = 10 Then ofset = 72 * 9
            If currentpage = 11 Then ofset = 72 * 10
            If currentpage = 12 Then ofset = 72 * 11
            If currentpage = 13 Then ofset = 72 * 12
            If currentpage = 14 Then ofset = 72 * 13
            If currentpage = 15 Then ofset = 72 * 14
            If currentpage = 16 Then ofset = 72 * 15
            If currentpage = 17 Then ofset = 72 * 16
            If currentpage = 18 Then ofset = 72 * 17
            If Format(59 + ofset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 59 + ofset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = CInt(Val(e.Data.GetData(DataFormats.Text)))
                ' droptarget2 is 59 + ofset, for example 131 on page 2.
                droptarget2 = 59 + ofset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon is 59, the bare button number.
            droppingon = 59
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
End Class
