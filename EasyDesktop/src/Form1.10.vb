' Form1 handles drops onto tile buttons 24 to 35, and each handler runs the same steps with its
' own button number. Each handler calls buttonup, then sorts the drop by its data. Text equal to
' the button's own item number launches that item. Other numeric text is moved onto this button
' through dropmenuitem. Data without text is read as shell objects and passed to dofiledrop. The
' item number is the button number plus 72 × (currentpage − 1), and launch, dropmenuitem and
' dofiledrop take no arguments, so the shared fields they use are always set just before each
' call.
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles a drop on button 24; the eleven handlers below repeat these exact steps with only
    ''' the button number changed, so a change to the steps here has to be copied into each of them.
    ''' </summary>
    Private Sub button24_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button24.DragDrop
        ' Any runtime error sends execution to DropFailed, which ends the handler, so no later
        ' step runs with values left over from before the error.
        On Error GoTo DropFailed
        ' buttonup runs before the data is examined, so it is called for every drop, including
        ' drops that later raise an error or match no branch.
        Call buttonup(24)
        ' DoEvents processes pending window messages, so other handlers can run at this point and
        ' change shared fields such as currentpage before start is read below.
        Application.DoEvents()
        ' Any data offering text is treated as an item number; data without text goes to the
        ' shell-object branch at the end.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' start is the first item number offset for the page: 72 × (currentpage − 1) for pages
            ' 1 to 18, e.g. page 4 gives 216; a currentpage outside 1 to 18 matches no line, so
            ' start keeps its default 0, the same as page 1.
            Dim start As Integer
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' The button's item number is 24 + start; on page 2 that is 96, formatted by "#" as
            ' "96". Dropped text that equals it exactly means the item was dropped on its own
            ' button, so it is launched instead of moved.
            If Format$(24 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                ' launch takes no arguments, so the item to open reaches it through launchwhat,
                ' which must be set first.
                launchwhat = 24 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Only text that is a number comes here, and Val turns it into the source item
                ' number. Other text, such as text from another program, moves nothing.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 is page-adjusted (page 2 gives 96), while dropsource is the number
                ' from the text as given, with no page offset added here.
                droptarget2 = 24 + start
                ' createcache is cleared on every move, before dropmenuitem is called.
                createcache = 0
                ' dropmenuitem takes no arguments; dropsource, droptarget2 and createcache are all
                ' set just above, so it sees this drop's values.
                dropmenuitem()
            End If
        Else
            ' If FromDataObject raises an error, control jumps to DropFailed, and neither
            ' droppingon nor dofiledrop is touched.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon receives the bare button number 24, not 24 + start, so the file-drop path
            ' gets no page offset from this handler.
            droppingon = 24
            Call dofiledrop()
        End If
        ' Exit Sub keeps a normal run from falling into the DropFailed label.
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 25.
    ''' </summary>
    Private Sub button25_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button25.DragDrop
        ' Errors jump to the empty DropFailed label, so a failing step ends the handler with no
        ' message.
        On Error GoTo DropFailed
        ' buttonup gets the bare button number 25, whatever page is showing.
        Call buttonup(25)
        Application.DoEvents()
        ' Only the presence of text is checked here; whether the text is a number is tested
        ' further down.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' On the last listed page, 18, start is 1224, so this button's item number is 1249.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' On page 1 this compares against "25"; text "025" fails this exact string match but
            ' passes IsNumeric, so it is moved with dropsource and droptarget2 both 25.
            If Format$(25 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 25 + start
                ' launchwhat was set on the line above, so launch opens item 25 + start.
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val reads the leading number from the text, so "300" gives dropsource 300.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 1 the target is 25; on page 3 it is 169.
                droptarget2 = 25 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Shell objects are stored in the shared field ShellObj for dofiledrop to read.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' Set before dofiledrop, which takes no arguments and so relies on this field.
            droppingon = 25
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 26.
    ''' </summary>
    Private Sub button26_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button26.DragDrop
        On Error GoTo DropFailed
        ' buttonup is called before DoEvents, so its effects happen before other queued messages
        ' are handled.
        Call buttonup(26)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' These eighteen tests are independent, so only the one that matches currentpage
            ' assigns start. Page 5 gives 288, and item 314 for this button.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' The test compares a String with the Object returned by GetData; on page 5 a drop of
            ' "314" launches item 314.
            If Format$(26 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 26 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Text such as "12" gives dropsource 12, and with page 5 showing, droptarget2 is
                ' 314.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 26 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Reached only when the data has no text format at all.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 26 regardless of currentpage.
            droppingon = 26
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 27.
    ''' </summary>
    Private Sub button27_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button27.DragDrop
        On Error GoTo DropFailed
        Call buttonup(27)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 3 gives start 144, so this button's item number is 171.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' With start 144, Format$ gives "171", and only that exact text launches.
            If Format$(27 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 27 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Any numeric text other than the button's own item number is moved; "171" never
                ' gets here because the launch test catches it first.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 27 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' Fills ShellObj before droppingon and dofiledrop, in the same order as the other
            ' handlers.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 27
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 28.
    ''' </summary>
    Private Sub button28_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button28.DragDrop
        On Error GoTo DropFailed
        Call buttonup(28)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 10 gives start 648, so this button's item number is 676.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' A drop of "676" on page 10 launches instead of moving, which keeps an item from
            ' being moved onto its own slot.
            If Format$(28 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 28 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 is 676 on page 10.
                droptarget2 = 28 + start
                ' Reset to 0 on every move, just like in the other handlers.
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' For file drops, the same button 28 on any page passes droppingon 28.
            droppingon = 28
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 29.
    ''' </summary>
    Private Sub button29_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button29.DragDrop
        On Error GoTo DropFailed
        Call buttonup(29)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 7 gives start 432, so this button's item number is 461.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' Text "461" on page 7 launches item 461; any other numeric text takes the move branch
            ' below.
            If Format$(29 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 29 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Text "0" passes IsNumeric and gives dropsource 0.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 29 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' Button number only; no page offset is added.
            droppingon = 29
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 30.
    ''' </summary>
    Private Sub button30_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button30.DragDrop
        On Error GoTo DropFailed
        Call buttonup(30)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 12 gives start 792, so this button's item number is 822.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' "#" formatting adds no separators, so 822 is compared as "822".
            If Format$(30 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 30 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 12, droptarget2 is 822.
                droptarget2 = 30 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 30, then dofiledrop reads it together with ShellObj.
            droppingon = 30
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 31.
    ''' </summary>
    Private Sub button31_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button31.DragDrop
        On Error GoTo DropFailed
        Call buttonup(31)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 9 gives start 576, so this button's item number is 607.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' Matches text "607" on page 9.
            If Format$(31 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 31 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 is 607 on page 9, while dropsource keeps the number from the text.
                droptarget2 = 31 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' Set after ShellObj and before dofiledrop, so the call sees both fields for this
            ' drop.
            droppingon = 31
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 32.
    ''' </summary>
    Private Sub button32_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button32.DragDrop
        On Error GoTo DropFailed
        Call buttonup(32)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 15 gives start 1008, so this button's item number is 1040.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' On page 15 only the text "1040" launches.
            If Format$(32 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 32 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 is 1040 on page 15.
                droptarget2 = 32 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 32 on every page.
            droppingon = 32
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 33.
    ''' </summary>
    Private Sub button33_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button33.DragDrop
        On Error GoTo DropFailed
        Call buttonup(33)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 6 gives start 360, so this button's item number is 393.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' Matches text "393" on page 6.
            If Format$(33 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 33 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 6 the move target is 393.
                droptarget2 = 33 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' The bare button number 33 is passed on to dofiledrop.
            droppingon = 33
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 34.
    ''' </summary>
    Private Sub button34_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button34.DragDrop
        On Error GoTo DropFailed
        Call buttonup(34)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 16 gives start 1080, so this button's item number is 1114.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' Matches text "1114" on page 16.
            If Format$(34 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 34 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 16 the move target is 1114.
                droptarget2 = 34 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 34 whatever page is showing.
            droppingon = 34
            Call dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps as button 24, for button 35, the last button in this group.
    ''' </summary>
    Private Sub button35_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button35.DragDrop
        On Error GoTo DropFailed
        Call buttonup(35)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim start As Integer
            ' Page 13 gives start 864, so this button's item number is 899.
            If currentpage = 1 Then start = 0
            If currentpage = 2 Then start = 72
            If currentpage = 3 Then start = 144
            If currentpage = 4 Then start = 216
            If currentpage = 5 Then start = 288
            If currentpage = 6 Then start = 360
            If currentpage = 7 Then start = 432
            If currentpage = 8 Then start = 504
            If currentpage = 9 Then start = 576
            If currentpage = 10 Then start = 648
            If currentpage = 11 Then start = 720
            If currentpage = 12 Then start = 792
            If currentpage = 13 Then start = 864
            If currentpage = 14 Then start = 936
            If currentpage = 15 Then start = 1008
            If currentpage = 16 Then start = 1080
            If currentpage = 17 Then start = 1152
            If currentpage = 18 Then start = 1224
            ' Matches text "899" on page 13.
            If Format$(35 + start, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 35 + start
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 13 the move target is 899.
                droptarget2 = 35 + start
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 35, the highest value set by these handlers.
            droppingon = 35
            Call dofiledrop()
        End If
        ' Ends a normal run before the DropFailed label, as in every handler above.
        Exit Sub
DropFailed:
    End Sub
End Class
