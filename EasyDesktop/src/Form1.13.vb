' Handles drops onto buttons 60 through 71 and sets the drag effect when a drag enters buttons 20
' through 23. Text is read as a slot number. Each drop handler turns its button number and
' currentpage into a slot, launches that slot when the text names the same slot, and otherwise
' hands the named slot and this slot to dropmenuitem. Any other data is read as shell items and
' passed to dofiledrop. The routines called take no arguments, so each handler fills form fields
' (launchwhat, dropsource, droptarget2, createcache, ShellObj, droppingon) just before the call,
' after buttonup and DoEvents have run.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports ShortcutManager
Imports System.Data.OleDb
Imports Microsoft.WindowsAPICodePack.Shell
Imports MediaStitcher
Imports VisualEffects
Imports Microsoft.VisualBasic
Imports System.Security.Principal
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Slots advance by 72 per page, so on pages 1 to 18 this button stands for slot 60 + 72 ×
    ''' (currentpage − 1); on page 3 that is 204.
    ''' </summary>
    Private Sub button60_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button60.DragDrop
        ' Any runtime error sends execution to DropFailed, which ends the handler, so no later
        ' step runs with values left over from before the error.
        On Error GoTo DropFailed
        ' buttonup is called before any drop data is read, for every kind of drop.
        buttonup(60)
        ' DoEvents lets queued window messages be handled before the drop is processed; other
        ' event handlers can run here, and currentpage is read only afterwards.
        System.Windows.Forms.Application.DoEvents()
        ' ps is the page offset. An Integer starts at 0, so a currentpage outside 1 to 18 matches
        ' none of the tests below and gives the bare button number, the same as page 1.
        Dim ps As Integer

        ' Any data offering a text format takes the slot branch; everything else goes to the Else
        ' branch.
        If e.Data.GetDataPresent(DataFormats.Text) Then

            ' The tests are separate Ifs rather than ElseIf, but only one can match because
            ' currentpage holds a single value; each sets ps to 72 × (currentpage − 1), so page 10
            ' gives 648.
            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' Format with "#" writes the slot as plain digits (204 becomes "204"), and the two are
            ' compared as strings. Text such as "0204" or " 204" therefore does not match here; it
            ' falls to the numeric branch with dropsource equal to droptarget2.
            If Format((60 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                ' When the text names this button's own slot, launchwhat takes that slot and
                ' launch is called instead of any move.
                launchwhat = 60 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val reads the text, which is a number here: "204" gives 204. Text that is not a
                ' number moves nothing.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' droptarget2 is the page-adjusted slot. On page 2, a drop of "10" on this button
                ' sets dropsource to 10 and droptarget2 to 132.
                droptarget2 = 60 + ps
                ' createcache is reset to 0 right before dropmenuitem is called, so that call sees
                ' 0 whatever an earlier step left in it.
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' With no text format, the drop data is turned into a collection of shell objects held
            ' in ShellObj before dofiledrop is called. If this line raises an error, the handler
            ' ends and droppingon keeps its previous value.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon receives the button number alone, 60, without ps, unlike droptarget2 in
            ' the text branch.
            droppingon = 60
            dofiledrop()
        End If
        ' Exit Sub keeps the normal path out of the DropFailed label; the label holds no
        ' statements, so both paths leave the handler the same way.
        Exit Sub
' Errors raised inside buttonup, launch, dropmenuitem or dofiledrop and not handled there also
' land here, ending the drop with no message.
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 61: slot 61 on page 1, 133 on page 2, up to 1285 on page 18.
    ''' </summary>
    Private Sub button61_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button61.DragDrop
        On Error GoTo DropFailed
        buttonup(61)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        ' The page tests sit inside the text branch, so for a shell drop ps stays 0 and is never
        ' used.
        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            ' Page 18 is the last page with an offset here; a currentpage of 19 or more leaves ps
            ' at 0 and addresses slot 61.
            If currentpage = 18 Then
                ps = 1224
            End If

            ' On page 2 this compares "133" with the dropped text.
            If Format((61 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 61 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' For a drop of "200" on page 2: dropsource 200, droptarget2 133.
                droptarget2 = 61 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' As with button 60, droppingon gets 61 whichever page is shown.
            droppingon = 61
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Same steps with base number 62; on page 18 its slot is 62 + 1224 = 1286.
    ''' </summary>
    Private Sub button62_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button62.DragDrop
        On Error GoTo DropFailed
        buttonup(62)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            ' With currentpage 18 only this test matches, and 1224 = 72 × 17.
            If currentpage = 18 Then
                ps = 1224
            End If

            ' Format(1286, "#") gives "1286" with no group separator, so the match is digit for
            ' digit.
            If Format((62 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 62 + ps
                ' launch takes no arguments, so launchwhat has to be assigned first, as on the
                ' line above.
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 62 + ps
                createcache = 0
                ' dropmenuitem also takes no arguments; dropsource, droptarget2 and createcache
                ' are all assigned just before it.
                dropmenuitem()
            End If
        Else
            ' Only this non-text branch builds ShellObj; each shell drop replaces the collection
            ' from the previous one.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 62
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 63; page 4 maps it to slot 63 + 216 = 279.
    ''' </summary>
    Private Sub button63_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button63.DragDrop
        On Error GoTo DropFailed
        buttonup(63)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        ' Text is checked first, so data offering both text and shell items is handled as a slot
        ' drop.
        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' On page 4, the text "279" launches slot 279, while "12" goes to dropmenuitem with
            ' source 12 and target 279.
            If Format((63 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 63 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' A negative number such as "-5" passes IsNumeric, so dropsource can be negative;
                ' Val gives -5.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 63 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' droppingon is 63 here, whatever value currentpage has.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 63
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 64; page 7 gives ps 432 and slot 496.
    ''' </summary>
    Private Sub button64_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button64.DragDrop
        On Error GoTo DropFailed
        buttonup(64)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' Only an exact string match launches; a different numeric text on the same page
            ' always goes to the move branch instead.
            If Format((64 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 64 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Text "496.0" fails the string match above but passes IsNumeric, and Val reads it
                ' as 496, so on page 7 source and target are both 496.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 64 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' dofiledrop runs right after droppingon is set; if it raises an error, the handler
            ' ends at DropFailed.
            droppingon = 64
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 65; page 10 gives 65 + 648 = 713.
    ''' </summary>
    Private Sub button65_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button65.DragDrop
        On Error GoTo DropFailed
        buttonup(65)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' On page 10 the string compared is "713"; on page 1 it is "65".
            If Format((65 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 65 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' Val is applied only after IsNumeric has accepted the text, so the number passed
                ' on comes from numeric text.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 65 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' ShellObj is assigned before droppingon, so both are in place before dofiledrop is
            ' called.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 65
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 66; page 12 gives 66 + 792 = 858.
    ''' </summary>
    Private Sub button66_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button66.DragDrop
        On Error GoTo DropFailed
        buttonup(66)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' The dropped text is fetched separately for this test, for IsNumeric and for Val;
            ' each call reads the same drop data.
            If Format((66 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 66 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 12, a drop of "3" sets dropsource to 3 and droptarget2 to 858.
                droptarget2 = 66 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' The shell branch is reached for any drop without text, including formats that carry
            ' no shell items.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 66
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 67; page 15 gives 67 + 1008 = 1075.
    ''' </summary>
    Private Sub button67_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button67.DragDrop
        On Error GoTo DropFailed
        buttonup(67)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' A currentpage of 0 gives ps 0 here, so the string compared is "67", as on page 1.
            If Format((67 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 67 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' dropsource keeps the full numeric value from Val, while droptarget2 is always a
                ' whole slot number.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 67 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 67 here; the page offset is not part of it.
            droppingon = 67
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 68; page 9 gives 68 + 576 = 644.
    ''' </summary>
    Private Sub button68_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button68.DragDrop
        On Error GoTo DropFailed
        buttonup(68)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' The launch test comes before the numeric test, so text equal to this slot never
            ' reaches dropmenuitem.
            If Format((68 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 68 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                ' On page 9, a drop of "700" sends source 700 and target 644 to dropmenuitem.
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = 68 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' As in every drop handler here, the button number is written literally rather than
            ' taken from sender.
            droppingon = 68
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 69; page 16 gives 69 + 1080 = 1149.
    ''' </summary>
    Private Sub button69_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button69.DragDrop
        On Error GoTo DropFailed
        buttonup(69)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' On page 16 this compares "1149" with the dropped text.
            If Format((69 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 69 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 16 droptarget2 is 1149; on page 17 it would be 69 + 1152 = 1221.
                droptarget2 = 69 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ' An error while building the collection from data with no shell items ends the
            ' handler before droppingon or dofiledrop is reached.
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            droppingon = 69
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 70; page 13 gives 70 + 864 = 934.
    ''' </summary>
    Private Sub button70_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button70.DragDrop
        On Error GoTo DropFailed
        buttonup(70)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' The slot for page p is 70 + 72 × (p − 1), so page 13 gives "934".
            If Format((70 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 70 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 13, a drop of "934.5" fails the string match and reaches this branch
                ' with droptarget2 934.
                droptarget2 = 70 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 70; dofiledrop is called right after it with no arguments.
            droppingon = 70
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Same steps with base number 71, the highest here; page 18 gives 71 + 1224 = 1295, the
    ''' largest slot any handler in this file produces. Buttons 60 to 71 cover slots 72(p − 1) + 60
    ''' to 72(p − 1) + 71 on page p.
    ''' </summary>
    Private Sub button71_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button71.DragDrop
        On Error GoTo DropFailed
        buttonup(71)
        System.Windows.Forms.Application.DoEvents()
        Dim ps As Integer

        If e.Data.GetDataPresent(DataFormats.Text) Then

            If currentpage = 1 Then
                ps = 0
            End If

            If currentpage = 2 Then
                ps = 72
            End If

            If currentpage = 3 Then
                ps = 144
            End If

            If currentpage = 4 Then
                ps = 216
            End If

            If currentpage = 5 Then
                ps = 288
            End If
            If currentpage = 6 Then
                ps = 360
            End If

            If currentpage = 7 Then
                ps = 432
            End If

            If currentpage = 8 Then
                ps = 504
            End If

            If currentpage = 9 Then
                ps = 576
            End If

            If currentpage = 10 Then
                ps = 648
            End If

            If currentpage = 11 Then
                ps = 720
            End If

            If currentpage = 12 Then
                ps = 792
            End If

            If currentpage = 13 Then
                ps = 864
            End If

            If currentpage = 14 Then
                ps = 936
            End If

            If currentpage = 15 Then
                ps = 1008
            End If

            If currentpage = 16 Then
                ps = 1080
            End If

            If currentpage = 17 Then
                ps = 1152
            End If

            If currentpage = 18 Then
                ps = 1224
            End If

            ' On page 18 this compares "1295" with the dropped text.
            If Format((71 + ps), "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = 71 + ps
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                ' On page 18, a drop of "60" sends source 60 and target 1295 to dropmenuitem.
                droptarget2 = 71 + ps
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = Microsoft.WindowsAPICodePack.Shell.ShellObjectCollection.FromDataObject(e.Data)
            ' droppingon is 71 whichever page is shown.
            droppingon = 71
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub
    ''' <summary>
    ''' Decides whether a drag over button 20 may drop. Text is offered as a move, shell items get
    ''' whatever effect the source allows, and any other data leaves e.Effect as it came in.
    ''' </summary>
    Private Sub button20_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button20.DragEnter
        ' On Error Resume Next lets a failing check pass without stopping the handler; the next
        ' statement runs instead.
        On Error Resume Next

        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            ' Move is set even when the source's AllowedEffect does not include it.
            e.Effect = DragDropEffects.Move
        ElseIf (e.Data.GetDataPresent("Shell IDList Array")) Then
            ' "Shell IDList Array" is the shell's list of item IDs, offered by items dragged from
            ' a shell window; the effect is copied from what the source allows.
            e.Effect = e.AllowedEffect
        End If

    End Sub
    ''' <summary>
    ''' Same test for button 21; text is checked first, so data offering both formats gets Move.
    ''' </summary>
    Private Sub button21_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button21.DragEnter
        On Error Resume Next

        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Move
        ElseIf (e.Data.GetDataPresent("Shell IDList Array")) Then
            e.Effect = e.AllowedEffect
        End If

    End Sub

    ''' <summary>
    ''' Same test for button 22; a drag with neither format gets no effect set here.
    ''' </summary>
    Private Sub button22_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button22.DragEnter
        On Error Resume Next

        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Move
        ElseIf (e.Data.GetDataPresent("Shell IDList Array")) Then
            e.Effect = e.AllowedEffect
        End If

    End Sub

    ''' <summary>
    ''' Same test for button 23; data carrying only, for example, a bitmap matches neither check and
    ''' is left unchanged.
    ''' </summary>
    Private Sub button23_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button23.DragEnter
        On Error Resume Next

        If (e.Data.GetDataPresent(DataFormats.Text)) Then
            e.Effect = DragDropEffects.Move
        ElseIf (e.Data.GetDataPresent("Shell IDList Array")) Then
            e.Effect = e.AllowedEffect
        End If

    End Sub
End Class
