' Handles drops on launcher buttons 36 to 47 of the main form, and button 45 also decides which
' drags it will accept. Each drop handler first calls buttonup with its button number and
' processes pending messages, then branches on the dropped data. Dragged Text becomes a page-wide
' entry number, (currentpage - 1) * 72 plus the button number. That entry is then either launched
' through launch or given the dragged entry through dropmenuitem. Any other data becomes a
' ShellObj collection for dofiledrop. No call takes arguments, so each handler fills the form
' fields launchwhat, dropsource, droptarget2, createcache, ShellObj or droppingon before the
' matching call, and currentpage must already hold the page on screen when the drop arrives.
Imports Microsoft.Win32
Imports System.Net.IPAddress
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Telerik.WinControls
Imports System.Drawing.Imaging
Imports Microsoft.WindowsAPICodePack.Shell

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Handles a drop on button 36. Text data means a shortcut button is being dragged: dropping it
    ''' on its own slot launches it, and dropping it anywhere else moves that entry here. Any other
    ''' data is taken as shell items and goes to dofiledrop.
    ''' </summary>
    Private Sub button36_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button36.DragDrop
        ' Any runtime error sends execution to DropFailed, which ends the handler, so no later
        ' step runs with values left over from before the error.
        On Error GoTo DropFailed
        ' buttonup runs before the data format is checked, so it runs on every drop. That includes
        ' Text that is neither this entry's number nor numeric, where buttonup is the only thing
        ' that happens.
        buttonup(36)
        ' Runs queued window messages, including any raised by buttonup, before launch,
        ' dropmenuitem or dofiledrop start.
        Application.DoEvents()
        ' A local Integer starts at 0. If currentpage is outside 1 to 18, none of the tests below
        ' match and the drop is treated as page 1.
        Dim aoffset As Integer

        ' Only the Text branch maps this button to a page-wide index. The file branch further down
        ' passes the bare button number instead.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Pages are 72 entries apart, so the offset is (currentpage - 1) * 72. For example,
            ' page 2 gives 72 and page 18 gives 1224, so button 36 on page 18 is entry 1260. A new
            ' page must follow the same step, or its buttons will overlap another page's entries.
            If currentpage = 1 Then
                ' On page 1 the entry number is the bare button number, so button 36 there is
                ' entry 36.
                aoffset = 0
            End If
            ' The page tests are separate If blocks, not ElseIf, so all eighteen are evaluated on
            ' every text drop. At most one can match, because each compares against a different
            ' page number.
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                ' Page 5 gives 288, so button 36 there is entry 324 and launches only for the
                ' dragged text "324".
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                ' Page 10 gives 648, so button 36 there is entry 684.
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                ' Page 12 gives 792, so button 36 there is entry 828.
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' This is a string comparison against the entry's index with no leading zeros, for
            ' example "108" for button 36 on page 2. Text such as "036" that only matches as a
            ' number fails this test and goes to the move branch instead.
            If Format(36 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' launchwhat must be set before launch() is called, because the entry to start is
                ' passed through this field and not as an argument.
                launchwhat = 36 + aoffset
                ' A self-drop ends once launch returns, and the move branch is skipped. An error
                ' raised inside launch and not handled there comes back to this handler's
                ' DropFailed label.
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val reads the dragged text, which is a number here; other text moves nothing.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' The target uses the same page offset as the launch test. For example, page 3 and
                ' button 36 give 180.
                droptarget2 = 36 + aoffset
                ' dropsource, droptarget2 and createcache are all form fields, so each one is
                ' assigned before dropmenuitem is called.
                createcache = 0
                ' dropmenuitem takes no arguments and works from the fields just set. Dragging
                ' entry 40 onto button 36 on page 1 gives dropsource 40 and droptarget2 36. Text
                ' such as " 36", which fails the string test but passes IsNumeric, arrives here
                ' with dropsource equal to droptarget2.
                dropmenuitem()
            End If
        Else
            ' Every drop without Text data reaches this branch. On button45, DragEnter only
            ' accepts Text or "Shell IDList Array", so no other format gets here on that button.
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            ' This is the bare button number with no page offset, unlike droptarget2 and
            ' launchwhat.
            droppingon = 36
            ' dofiledrop takes no arguments. ShellObj and droppingon are set just before it, so
            ' both hold this drop's values when it runs.
            dofiledrop()
        End If

        ' Every path ends here: a launch, a move, a file drop, and also Text that is neither this
        ' entry's number nor numeric, which does nothing beyond buttonup.
        Exit Sub
' The label has no statements, so an error produces no message. Fields assigned before the error
' keep their new values. If buttonup fails, nothing else runs. If FromDataObject fails, ShellObj
' keeps its earlier value and droppingon is not updated.
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 37. The page offset and the entry index follow the
    ''' same rule.
    ''' </summary>
    Private Sub button37_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button37.DragDrop
        On Error GoTo DropFailed
        ' The argument is the bare number 37 on every page. launchwhat and droptarget2 add the
        ' page offset; buttonup does not.
        buttonup(37)
        Application.DoEvents()
        Dim aoffset As Integer

        ' Text is checked before anything else. A drag carrying Text together with shell items is
        ' therefore handled as a button drag and never reaches dofiledrop.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' For example, button 37 on page 2 launches only when the dragged text is exactly
            ' "109".
            If Format(37 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' On page 6 the offset is 360, so launchwhat becomes 397 when the dragged text is
                ' "397".
                launchwhat = 37 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 4 the offset is 216, so a numeric drop makes 253 the move target.
                droptarget2 = 37 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            ' The value is 37 on every page. aoffset is assigned only inside the Text branch, so
            ' it is still 0 here and no page offset reaches this path.
            droppingon = 37
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 38.
    ''' </summary>
    Private Sub button38_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button38.DragDrop
        On Error GoTo DropFailed
        buttonup(38)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 13 the offset is 864, so the test compares against "902". The text "902"
            ' launches entry 902, while "903" goes to the move branch with dropsource 903.
            If Format(38 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 38 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 5 the offset is 288, so the target is entry 326.
                droptarget2 = 38 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 38
            ' When this call runs, ShellObj holds the collection built from this drop and
            ' droppingon is 38. If FromDataObject raises an error, neither the droppingon
            ' assignment nor dofiledrop runs.
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 39.
    ''' </summary>
    Private Sub button39_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button39.DragDrop
        On Error GoTo DropFailed
        buttonup(39)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            If Format(39 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' On page 9 the offset is 576, so a self-drop launches entry 615.
                launchwhat = 39 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 3 the offset is 144, so the target is entry 183.
                droptarget2 = 39 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 39
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 40.
    ''' </summary>
    Private Sub button40_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button40.DragDrop
        On Error GoTo DropFailed
        buttonup(40)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 16 the offset is 1080, so the launch test compares against the four-digit
            ' text "1120".
            If Format(40 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 40 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 2 the offset is 72, so the target is entry 112.
                droptarget2 = 40 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 40
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 41.
    ''' </summary>
    Private Sub button41_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button41.DragDrop
        On Error GoTo DropFailed
        buttonup(41)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            If Format(41 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 41 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' If the text "75" is dragged onto button 41 on page 1, the launch test against
                ' "41" fails and IsNumeric passes, so dropsource becomes 75 and droptarget2
                ' becomes 41.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 41 + aoffset
                createcache = 0
                ' createcache is set to 0 on every move, including this one. It is never set on a
                ' launch or a file drop.
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 41
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 42.
    ''' </summary>
    Private Sub button42_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button42.DragDrop
        On Error GoTo DropFailed
        buttonup(42)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 14 the offset is 936, so a self-drop launches entry 978.
            If Format(42 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 42 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 11 the offset is 720, so the target is entry 762.
                droptarget2 = 42 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 42
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 43.
    ''' </summary>
    Private Sub button43_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button43.DragDrop
        On Error GoTo DropFailed
        buttonup(43)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 11 the offset is 720, so the test compares against "763".
            If Format(43 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 43 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 7 the offset is 432, so the target is entry 475.
                droptarget2 = 43 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 43
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 44.
    ''' </summary>
    Private Sub button44_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button44.DragDrop
        On Error GoTo DropFailed
        buttonup(44)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 17 the offset is 1152, so a self-drop launches entry 1196.
            If Format(44 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 44 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 6 the offset is 360, so the target is entry 404.
                droptarget2 = 44 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 44
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 45. This is the one button here that also has a
    ''' DragEnter handler.
    ''' </summary>
    Private Sub button45_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button45.DragDrop
        On Error GoTo DropFailed
        buttonup(45)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 15 the offset is 1008, so the test compares against "1053".
            If Format(45 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 45 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 3 the offset is 144, so the target is entry 189.
                droptarget2 = 45 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 45
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Chooses which drags button 45 accepts. If neither format is present, the effect stays None,
    ''' the drop is refused and button45_DragDrop is not raised.
    ''' </summary>
    Private Sub button45_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button45.DragEnter
        ' An error in either GetDataPresent call moves on to the next statement instead of
        ' raising. The effect is then left as it was, and the drop may be refused.
        On Error Resume Next
        ' Text is tested first, so a drag that offers both Text and "Shell IDList Array" is shown
        ' as Move rather than with the source's allowed effect.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Text drags are shortcut buttons being rearranged, so they are always shown as a
            ' move.
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            ' Shell items take whatever effect the source allows, so copy or link drags from the
            ' shell are accepted as offered.
            e.Effect = e.AllowedEffect
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so DragOver on button 45 makes no change of its own to the drag effect.
    ''' </summary>
    Private Sub button45_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button45.DragOver
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 46.
    ''' </summary>
    Private Sub button46_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button46.DragDrop
        On Error GoTo DropFailed
        buttonup(46)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            ' On page 7 the offset is 432, so a self-drop launches entry 478.
            If Format(46 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 46 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 10 the offset is 648, so the target is entry 694.
                droptarget2 = 46 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 46
            dofiledrop()
        End If

        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same as button36_DragDrop, for button 47. The highest entry it can reach is 47 + 1224 =
    ''' 1271, on page 18.
    ''' </summary>
    Private Sub button47_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button47.DragDrop
        On Error GoTo DropFailed
        buttonup(47)
        Application.DoEvents()
        Dim aoffset As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then
            If currentpage = 1 Then
                aoffset = 0
            End If
            If currentpage = 2 Then
                aoffset = 72
            End If
            If currentpage = 3 Then
                aoffset = 144
            End If
            If currentpage = 4 Then
                aoffset = 216
            End If
            If currentpage = 5 Then
                aoffset = 288
            End If
            If currentpage = 6 Then
                aoffset = 360
            End If
            If currentpage = 7 Then
                aoffset = 432
            End If
            If currentpage = 8 Then
                aoffset = 504
            End If
            If currentpage = 9 Then
                aoffset = 576
            End If
            If currentpage = 10 Then
                aoffset = 648
            End If
            If currentpage = 11 Then
                aoffset = 720
            End If
            If currentpage = 12 Then
                aoffset = 792
            End If
            If currentpage = 13 Then
                aoffset = 864
            End If
            If currentpage = 14 Then
                aoffset = 936
            End If
            If currentpage = 15 Then
                aoffset = 1008
            End If
            If currentpage = 16 Then
                aoffset = 1080
            End If
            If currentpage = 17 Then
                aoffset = 1152
            End If
            If currentpage = 18 Then
                aoffset = 1224
            End If
            If Format(47 + aoffset, "#") = e.Data.GetData(DataFormats.Text) Then
                ' On page 8 the offset is 504, so launchwhat becomes 551.
                launchwhat = 47 + aoffset
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 12 the offset is 792, so the target is entry 839.
                droptarget2 = 47 + aoffset
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 47
            ' droppingon is 47 here on every page, while the Text branch for the same button on
            ' page 18 works with entry 1271.
            dofiledrop()
        End If

        Exit Sub
' If dropmenuitem raises an error it does not handle, execution lands here. dropsource,
' droptarget2 and createcache then keep the values this drop gave them, and no message is shown.
DropFailed:
    End Sub

End Class
