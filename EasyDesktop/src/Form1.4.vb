' Handles resizing and drag-and-drop for a grid of 72 numbered tile buttons in MyPanel1. Each page
' holds 72 slots, and currentpage selects which block of slot numbers the visible tiles stand for.
' When button72 changes size, one font size and one pair of margins are worked out from button1's
' height and applied to all 72 tiles, then shifted by globaltitleposition. A left-button press on
' a tile starts a drag whose text is the slot number: the button number plus 72 times (currentpage
' minus 1). On a drop, a tile's own number launches it, another number goes to dropmenuitem, and
' non-text data goes to dofiledrop as shell items. These steps share form-level state
' (currentpage, launchwhat, dropsource, droptarget2, createcache, droppingon, ShellObj), which
' each handler sets before calling the routine that reads it.
Imports System.CodeDom.Compiler
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports DevComponents.Instrumentation
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Shell
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv


Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs when button72 is resized and lays out the captions of all 72 tiles using button1's
    ''' height as the measure, so the result fits tiles of that height. It grows a trial font of
    ''' button1's family and style one point at a time until the spare height drops under 15 pixels,
    ''' then splits that spare height into top and bottom margins.
    ''' </summary>
    Private Sub button72_Resize(sender As Object, e As System.EventArgs) Handles button72.Resize
        On Error Resume Next
        ' Does nothing while isloading is 1, so no layout is computed from sizes set during that
        ' time.
        If isloading = 1 Then Return
        ' A minimized form gives no useful tile height to measure, so the existing fonts and
        ' margins are kept until it is restored.
        If Me.WindowState = FormWindowState.Minimized Then Return

        Dim bestsize As Integer
        Dim bestsizecaptop As Integer
        Dim bestsizecapbot As Integer
        Dim textsize As Integer

        ' The search starts at 1 point and the loop raises the size until the caption nearly fills
        ' the height.
        textsize = 1
        Do
            Dim t As New Font(button1.Font.FontFamily, textsize, button1.Font.Style)
            ' Stops at the first size whose line height leaves fewer than 15 pixels spare. For
            ' example, with button1 60 pixels high and a trial font 46 pixels high, 60 - 46 = 14
            ' is under 15, so that size is kept.
            If button1.Height - t.Height < 15 Then
                bestsize = textsize
                ' The spare pixels are halved for the top and bottom margins, and Int drops any
                ' half pixel. So 14 spare gives 7 and 7, while 13 spare would give 6 and 6.
                bestsizecaptop = Int((button1.Height - t.Height) / 2)
                bestsizecapbot = Int((button1.Height - t.Height) / 2)
                ' Each trial font is disposed on both the exit path and the continue path, so the
                ' search leaves no font handles behind.
                t.Dispose()
                Exit Do
            End If
            t.Dispose()
            textsize = textsize + 1
            ' Caps the search at 100 points. If no size up to there leaves under 15 pixels,
            ' bestsize and both margins keep their default of 0.
            If textsize > 100 Then
                Exit Do
            End If
        Loop


        ' Applies the result to tiles button1 to button72, found by name among MyPanel1's
        ' children. Format with "#" gives "1" to "72", and the trimmed, upper-cased comparison
        ' ignores case and surrounding spaces.
        For i = 1 To 72
            Dim ctl As DevComponents.DotNetBar.PanelEx
            Dim str As String
            str = "button" + Format(i, "#")
            ' The loop variable is typed PanelEx, so the children are handled as DevComponents
            ' PanelEx controls. Under On Error Resume Next, an error here moves on to the next
            ' statement rather than leaving the handler.
            For Each ctl In MyPanel1.Controls
                If ctl.Name.ToUpper.Trim = str.ToUpper.Trim Then
                    Exit For
                End If
            Next
            ' The current font is held so it can be released after the new one is assigned.
            Dim oldfont As Font = ctl.Font
            ' When fontsizeoverride is the text "yes", overridesize replaces the measured size;
            ' any other value uses bestsize.
            If fontsizeoverride = "yes" Then
                ctl.Font = New Font(ctl.Font.FontFamily, overridesize, ctl.Font.Style)
            Else
                ctl.Font = New Font(ctl.Font.FontFamily, bestsize, ctl.Font.Style)
            End If
            ' Disposes the replaced font only when it is neither the new font nor MyPanel1's font.
            ' A control without its own font reports its parent's font, and disposing that shared
            ' object would affect the panel and its other children.
            If Not oldfont Is ctl.Font AndAlso Not oldfont Is ctl.Parent.Font Then oldfont.Dispose()
            ' With globaltitleposition 0, the two equal margins centre the caption.
            If globaltitleposition = 0 Then
                ctl.Style.MarginTop = bestsizecaptop
                ctl.Style.MarginBottom = bestsizecapbot
            End If
            ' A positive globaltitleposition moves the caption up by that many pixels. With
            ' margins 7 and 7 and a value of 3, the top becomes 4 and the bottom 10.
            If globaltitleposition > 0 Then
                ctl.Style.MarginTop = bestsizecaptop - globaltitleposition
                ctl.Style.MarginBottom = bestsizecapbot + globaltitleposition
            End If
            ' A negative value moves the caption down. Multiplication binds before subtraction, so
            ' for -3 the product is 3, the bottom becomes 7 - 3 = 4 and the top 7 + 3 = 10.
            If globaltitleposition < 0 Then
                ctl.Style.MarginBottom = bestsizecapbot - globaltitleposition * -1
                ctl.Style.MarginTop = bestsizecaptop + globaltitleposition * -1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empty handler; size changes are handled by button72_Resize.
    ''' </summary>
    Private Sub button72_SizeChanged(sender As Object, e As System.EventArgs) Handles button72.SizeChanged

    End Sub

    ''' <summary>
    ''' Starts a drag from tile 1 carrying its slot number as text, which a tile's drop handler
    ''' compares with its own slot.
    ''' </summary>
    Private Sub button1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button1.MouseDown
        On Error Resume Next

        ' buttondown(1) runs first. DoEvents lets any repaint it causes happen before DoDragDrop
        ' below enters its own message loop and holds this handler until the drop ends.
        buttondown(1)
        Application.DoEvents()

        ' A right-button press stops after buttondown and starts no drag.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        ' plus is 72 times (currentpage - 1), so page 1 adds 0 and page 18 adds 1224. A
        ' currentpage outside 1 to 18 leaves plus at 0, the same as page 1.
        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        ' Format with "#" writes the plain integer, so tile 1 on page 2 sends "73", and the drop
        ' handlers build their comparison text the same way. The drag is started through button1
        ' and offers only the Move effect.
        button1.DoDragDrop(Format(1 + plus, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Handles anything dropped on tile 3. Its own slot number launches it, another numeric slot
    ''' number goes with this tile's slot to dropmenuitem, and non-text data goes to dofiledrop as
    ''' shell items.
    ''' </summary>
    Private Sub button3_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button3.DragDrop
        ' Any error in the drop, including one raised inside the called routines, jumps to
        ' DropFailed and ends the handler without a message.
        On Error GoTo DropFailed
        ' buttonup(3) runs for every drop whatever the data, and DoEvents lets any repaint happen
        ' before the work below.
        buttonup(3)
        Application.DoEvents()
        Dim plus As Integer

        ' Text data is read as a slot number, and only this path needs the page offset.
        If e.Data.GetDataPresent(DataFormats.Text) Then

            ' Same page offset as in the MouseDown handlers, so this tile's slot number here
            ' matches the text a drag from it would carry.
            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Dropping a tile on itself counts as a click: for example, "147" onto tile 3 on page
            ' 3. The slot goes into launchwhat and launch runs.
            If Format(3 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 3 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val turns the text into a number. Text that is not a number, such as text
                ' dragged from another program, moves nothing.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 gets this tile's slot on the current page, and createcache is set to
                ' 0, before dropmenuitem reads these shared values.
                droptarget2 = 3 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' The WinForms data object is cast to the COM IDataObject interface so the Windows API
            ' Code Pack can read the dropped shell items into ShellObj.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            ' droppingon gets the plain tile number 1 to 72 without the page offset, unlike
            ' droptarget2 on the text path.
            droppingon = 3
            dofiledrop()
        End If
        Exit Sub
' Error target for On Error GoTo; reaching it simply ends the handler.
DropFailed:
    End Sub

    ''' <summary>
    ''' Same drag start as for tile 1, carrying slot 3 plus the page offset; a right-button press
    ''' starts no drag.
    ''' </summary>
    Private Sub button3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button3.MouseDown
        On Error Resume Next
        buttondown(3)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        ' On page 2 this sends "75". Tile 3's drop handler launches when it receives that text
        ' back, and any other tile passes it to dropmenuitem as dropsource.
        button1.DoDragDrop(Format(3 + plus, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Drop handler for tile 4, with the same three paths as tile 3 using 4 as the tile number.
    ''' Errors end it silently at DropFailed.
    ''' </summary>
    Private Sub button4_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button4.DragDrop
        On Error GoTo DropFailed
        buttonup(4)
        Application.DoEvents()
        Dim plus As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Page 5 example: plus is 288, so "292" dropped here launches slot 292. "10" instead
            ' sets dropsource to 10 and droptarget2 to 292.
            If Format(4 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 4 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 4 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Non-text drops set ShellObj and droppingon 4 first, since dofiledrop reads both from
            ' the form.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 4
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Left-button drag from tile 4; on page 18 plus is 1224, so the drag text is "1228".
    ''' </summary>
    Private Sub button4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button4.MouseDown
        On Error Resume Next
        buttondown(4)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        ' Also started through button1; the text alone tells the drop handler which slot is
        ' moving.
        button1.DoDragDrop(Format(4 + plus, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Drop handler for tile 5, with the same launch, dropmenuitem and file-drop paths.
    ''' </summary>
    Private Sub button5_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button5.DragDrop
        On Error GoTo DropFailed
        buttonup(5)
        Application.DoEvents()
        Dim plus As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Page 3 example: plus is 144, so this tile's slot is 149, and the text "149" launches
            ' it.
            If Format(5 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 5 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Numeric text other than this slot becomes dropsource; Val of "20" gives 20.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 5 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Shell items dropped here are passed with droppingon 5 whatever page is showing.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 5
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Left-button drag from tile 5; on page 1 plus stays 0, so the text is "5".
    ''' </summary>
    Private Sub button5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button5.MouseDown
        On Error Resume Next
        buttondown(5)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        button1.DoDragDrop(Format(5 + plus, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Drop handler for tile 6; buttonup(6) runs before the data is examined, on every path.
    ''' </summary>
    Private Sub button6_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button6.DragDrop
        On Error GoTo DropFailed
        buttonup(6)
        Application.DoEvents()
        Dim plus As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Page 10 example: plus is 648, so this tile's own slot is 654.
            If Format(6 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 6 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 6 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Shell-item path; droppingon is 6, without the page offset.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 6
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Left-button drag from tile 6; on page 4 plus is 216, so the text is "222".
    ''' </summary>
    Private Sub button6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button6.MouseDown

        On Error Resume Next
        buttondown(6)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        button1.DoDragDrop(Format(6 + plus, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Drop handler for tile 7, with the same structure as the handlers for tiles 3 to 6.
    ''' </summary>
    Private Sub button7_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button7.DragDrop
        On Error GoTo DropFailed
        buttonup(7)
        Application.DoEvents()
        Dim plus As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Page 7 example: plus is 432, so this tile's slot is 439. Dropping "439" here
            ' launches it, while dropping "3" hands source 3 and target 439 to dropmenuitem.
            If Format(7 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 7 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 7 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Shell items dropped here go to dofiledrop with droppingon 7.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 7
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Left-button drag from tile 7; page 18 gives 7 + 1224 = 1231.
    ''' </summary>
    Private Sub button7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button7.MouseDown
        On Error Resume Next
        buttondown(7)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        button1.DoDragDrop(Format(7 + plus, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Drop handler for tile 8, with the same three paths. Text that is neither this slot nor
    ''' numeric does nothing.
    ''' </summary>
    Private Sub button8_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles button8.DragDrop
        On Error GoTo DropFailed
        buttonup(8)
        Application.DoEvents()
        Dim plus As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                plus = 0
            End If
            If currentpage = 2 Then
                plus = 72
            End If
            If currentpage = 3 Then
                plus = 144
            End If
            If currentpage = 4 Then
                plus = 216
            End If
            If currentpage = 5 Then
                plus = 288
            End If
            If currentpage = 6 Then
                plus = 360
            End If
            If currentpage = 7 Then
                plus = 432
            End If
            If currentpage = 8 Then
                plus = 504
            End If
            If currentpage = 9 Then
                plus = 576
            End If
            If currentpage = 10 Then
                plus = 648
            End If
            If currentpage = 11 Then
                plus = 720
            End If
            If currentpage = 12 Then
                plus = 792
            End If
            If currentpage = 13 Then
                plus = 864
            End If
            If currentpage = 14 Then
                plus = 936
            End If
            If currentpage = 15 Then
                plus = 1008
            End If
            If currentpage = 16 Then
                plus = 1080
            End If
            If currentpage = 17 Then
                plus = 1152
            End If
            If currentpage = 18 Then
                plus = 1224
            End If

            ' Page 12 example: plus is 792, so this tile's own slot is 800.
            If Format(8 + plus, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 8 + plus
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 8 + plus
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Shell-item path with droppingon 8, set before dofiledrop reads it.
            ShellObj = ShellObjectCollection.FromDataObject(CType(e.Data, System.Runtime.InteropServices.ComTypes.IDataObject))
            droppingon = 8
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Left-button drag from tile 8; on page 9 plus is 576, so the text is "584".
    ''' </summary>
    Private Sub button8_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button8.MouseDown
        On Error Resume Next
        buttondown(8)
        Application.DoEvents()

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Return
        End If

        Dim plus As Integer
        If currentpage = 1 Then
            plus = 0
        End If
        If currentpage = 2 Then
            plus = 72
        End If
        If currentpage = 3 Then
            plus = 144
        End If
        If currentpage = 4 Then
            plus = 216
        End If
        If currentpage = 5 Then
            plus = 288
        End If
        If currentpage = 6 Then
            plus = 360
        End If
        If currentpage = 7 Then
            plus = 432
        End If
        If currentpage = 8 Then
            plus = 504
        End If
        If currentpage = 9 Then
            plus = 576
        End If
        If currentpage = 10 Then
            plus = 648
        End If
        If currentpage = 11 Then
            plus = 720
        End If
        If currentpage = 12 Then
            plus = 792
        End If
        If currentpage = 13 Then
            plus = 864
        End If
        If currentpage = 14 Then
            plus = 936
        End If
        If currentpage = 15 Then
            plus = 1008
        End If
        If currentpage = 16 Then
            plus = 1080
        End If
        If currentpage = 17 Then
            plus = 1152
        End If
        If currentpage = 18 Then
            plus = 1224
        End If
        ' Every drag is started through button1, so this text is all a drop handler has to tell
        ' which slot is moving.
        button1.DoDragDrop(Format(8 + plus, "#"), DragDropEffects.Move)
    End Sub

End Class
