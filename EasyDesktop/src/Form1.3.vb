' Turns mouse and drag events on a grid of 72 launch slots in MyPanel1 into launches, context
' menus and drops. Slots are four columns of 18 rows, numbered down each column, and each page
' holds 72 slots, so a slot's overall number is its slot number plus (currentpage - 1) * 72. The
' handlers pass work to routines that take no arguments, such as launch(), dropmenuitem(),
' dofiledrop(), greeting() and checkpassword, by first setting form fields like launchwhat,
' whichbutton, dropsource, droptarget2, droppingon and ShellObj. Those fields must be set before
' each call. Resizing the panel also resets the margin of every slot button to match the form's
' height.
Imports DevComponents.DotNetBar
Imports Microsoft.WindowsAPICodePack.Shell
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Hit-tests the release point against the slot grid and finds slot 1–72: 1–18 in the first
    ''' column, 19–36 in the second, 37–54 in the third and 55–72 in the fourth. A right release
    ''' opens the context menu for that slot, and a left release launches the page-adjusted entry.
    ''' Any other button does nothing after the hit test.
    ''' </summary>
    Private Sub MyPanel1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyPanel1.MouseUp
        ' With Resume Next, a failing expression, such as a missing RowStyles entry, is skipped
        ' and the handler carries on with whatever launchnumber holds.
        On Error Resume Next
        ' Stays 0 when the point hits no slot, and that 0 is the no-hit value tested before
        ' launching.
        Dim launchnumber As Integer
        ' The width less a 10-pixel margin on each side, split into four equal columns. "/" gives
        ' a Double that the assignment rounds to Integer. For example, Width 820 gives 200, so the
        ' columns span X 10–210, 210–410, 410–610 and 610–810.
        Dim localwidth As Integer = (MyPanel1.Width - 20) / 4
        ' Every test is strict, so a point exactly on a column edge (X = 210 above) or on a row
        ' edge matches no slot and the release is ignored.
        If e.X > 10 And e.X < localwidth + 10 Then
            ' Every row uses the height of RowStyles(1), so rows are assumed to be the same
            ' height. Row n covers Padding.Top + (n-1)*h < Y < Padding.Top + n*h.
            If e.Y > MyPanel1.Padding.Top And e.Y < MyPanel1.RowStyles(1).Height + MyPanel1.Padding.Top Then
                launchnumber = 1
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height And e.Y < MyPanel1.RowStyles(1).Height * 2.0! + MyPanel1.Padding.Top Then
                launchnumber = 2
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 2.0! And e.Y < MyPanel1.RowStyles(1).Height * 3.0! + MyPanel1.Padding.Top Then
                launchnumber = 3
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 3.0! And e.Y < MyPanel1.RowStyles(1).Height * 4.0! + MyPanel1.Padding.Top Then
                launchnumber = 4
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 4.0! And e.Y < MyPanel1.RowStyles(1).Height * 5.0! + MyPanel1.Padding.Top Then
                launchnumber = 5
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 5.0! And e.Y < MyPanel1.RowStyles(1).Height * 6.0! + MyPanel1.Padding.Top Then
                launchnumber = 6
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 6.0! And e.Y < MyPanel1.RowStyles(1).Height * 7.0! + MyPanel1.Padding.Top Then
                launchnumber = 7
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 7.0! And e.Y < MyPanel1.RowStyles(1).Height * 8.0! + MyPanel1.Padding.Top Then
                launchnumber = 8
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 8.0! And e.Y < MyPanel1.RowStyles(1).Height * 9.0! + MyPanel1.Padding.Top Then
                launchnumber = 9
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 9.0! And e.Y < MyPanel1.RowStyles(1).Height * 10.0! + MyPanel1.Padding.Top Then
                launchnumber = 10
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 10.0! And e.Y < MyPanel1.RowStyles(1).Height * 11.0! + MyPanel1.Padding.Top Then
                launchnumber = 11
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 11.0! And e.Y < MyPanel1.RowStyles(1).Height * 12.0! + MyPanel1.Padding.Top Then
                launchnumber = 12
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 12.0! And e.Y < MyPanel1.RowStyles(1).Height * 13.0! + MyPanel1.Padding.Top Then
                launchnumber = 13
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 13.0! And e.Y < MyPanel1.RowStyles(1).Height * 14.0! + MyPanel1.Padding.Top Then
                launchnumber = 14
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 14.0! And e.Y < MyPanel1.RowStyles(1).Height * 15.0! + MyPanel1.Padding.Top Then
                launchnumber = 15
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 15.0! And e.Y < MyPanel1.RowStyles(1).Height * 16.0! + MyPanel1.Padding.Top Then
                launchnumber = 16
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 16.0! And e.Y < MyPanel1.RowStyles(1).Height * 17.0! + MyPanel1.Padding.Top Then
                launchnumber = 17
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 17.0! And e.Y < MyPanel1.RowStyles(1).Height * 18.0! + MyPanel1.Padding.Top Then
                launchnumber = 18
            End If
        End If
        ' The column X ranges don't overlap, so at most one column block sets launchnumber. For
        ' example, with Padding.Top 5 and row height 30, a point at X 250, Y 100 is in column 2,
        ' row 4 (95 < 100 < 125), so it becomes 4 + 18 = 22.
        If e.X > 10 + localwidth And e.X < localwidth * 2 + 10 Then
            If e.Y > MyPanel1.Padding.Top And e.Y < MyPanel1.RowStyles(1).Height + MyPanel1.Padding.Top Then
                launchnumber = 1
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height And e.Y < MyPanel1.RowStyles(1).Height * 2.0! + MyPanel1.Padding.Top Then
                launchnumber = 2
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 2.0! And e.Y < MyPanel1.RowStyles(1).Height * 3.0! + MyPanel1.Padding.Top Then
                launchnumber = 3
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 3.0! And e.Y < MyPanel1.RowStyles(1).Height * 4.0! + MyPanel1.Padding.Top Then
                launchnumber = 4
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 4.0! And e.Y < MyPanel1.RowStyles(1).Height * 5.0! + MyPanel1.Padding.Top Then
                launchnumber = 5
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 5.0! And e.Y < MyPanel1.RowStyles(1).Height * 6.0! + MyPanel1.Padding.Top Then
                launchnumber = 6
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 6.0! And e.Y < MyPanel1.RowStyles(1).Height * 7.0! + MyPanel1.Padding.Top Then
                launchnumber = 7
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 7.0! And e.Y < MyPanel1.RowStyles(1).Height * 8.0! + MyPanel1.Padding.Top Then
                launchnumber = 8
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 8.0! And e.Y < MyPanel1.RowStyles(1).Height * 9.0! + MyPanel1.Padding.Top Then
                launchnumber = 9
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 9.0! And e.Y < MyPanel1.RowStyles(1).Height * 10.0! + MyPanel1.Padding.Top Then
                launchnumber = 10
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 10.0! And e.Y < MyPanel1.RowStyles(1).Height * 11.0! + MyPanel1.Padding.Top Then
                launchnumber = 11
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 11.0! And e.Y < MyPanel1.RowStyles(1).Height * 12.0! + MyPanel1.Padding.Top Then
                launchnumber = 12
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 12.0! And e.Y < MyPanel1.RowStyles(1).Height * 13.0! + MyPanel1.Padding.Top Then
                launchnumber = 13
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 13.0! And e.Y < MyPanel1.RowStyles(1).Height * 14.0! + MyPanel1.Padding.Top Then
                launchnumber = 14
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 14.0! And e.Y < MyPanel1.RowStyles(1).Height * 15.0! + MyPanel1.Padding.Top Then
                launchnumber = 15
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 15.0! And e.Y < MyPanel1.RowStyles(1).Height * 16.0! + MyPanel1.Padding.Top Then
                launchnumber = 16
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 16.0! And e.Y < MyPanel1.RowStyles(1).Height * 17.0! + MyPanel1.Padding.Top Then
                launchnumber = 17
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 17.0! And e.Y < MyPanel1.RowStyles(1).Height * 18.0! + MyPanel1.Padding.Top Then
                launchnumber = 18
            End If
            ' The offset is added only when a row matched, so a miss in this column keeps the 0
            ' no-hit value instead of becoming 18.
            If launchnumber <> 0 Then
                launchnumber = launchnumber + 18
            End If
        End If
        ' Third column, offset by 36 to slots 37–54.
        If e.X > 10 + localwidth * 2 And e.X < localwidth * 3 + 10 Then
            If e.Y > MyPanel1.Padding.Top And e.Y < MyPanel1.RowStyles(1).Height + MyPanel1.Padding.Top Then
                launchnumber = 1
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height And e.Y < MyPanel1.RowStyles(1).Height * 2.0! + MyPanel1.Padding.Top Then
                launchnumber = 2
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 2.0! And e.Y < MyPanel1.RowStyles(1).Height * 3.0! + MyPanel1.Padding.Top Then
                launchnumber = 3
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 3.0! And e.Y < MyPanel1.RowStyles(1).Height * 4.0! + MyPanel1.Padding.Top Then
                launchnumber = 4
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 4.0! And e.Y < MyPanel1.RowStyles(1).Height * 5.0! + MyPanel1.Padding.Top Then
                launchnumber = 5
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 5.0! And e.Y < MyPanel1.RowStyles(1).Height * 6.0! + MyPanel1.Padding.Top Then
                launchnumber = 6
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 6.0! And e.Y < MyPanel1.RowStyles(1).Height * 7.0! + MyPanel1.Padding.Top Then
                launchnumber = 7
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 7.0! And e.Y < MyPanel1.RowStyles(1).Height * 8.0! + MyPanel1.Padding.Top Then
                launchnumber = 8
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 8.0! And e.Y < MyPanel1.RowStyles(1).Height * 9.0! + MyPanel1.Padding.Top Then
                launchnumber = 9
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 9.0! And e.Y < MyPanel1.RowStyles(1).Height * 10.0! + MyPanel1.Padding.Top Then
                launchnumber = 10
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 10.0! And e.Y < MyPanel1.RowStyles(1).Height * 11.0! + MyPanel1.Padding.Top Then
                launchnumber = 11
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 11.0! And e.Y < MyPanel1.RowStyles(1).Height * 12.0! + MyPanel1.Padding.Top Then
                launchnumber = 12
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 12.0! And e.Y < MyPanel1.RowStyles(1).Height * 13.0! + MyPanel1.Padding.Top Then
                launchnumber = 13
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 13.0! And e.Y < MyPanel1.RowStyles(1).Height * 14.0! + MyPanel1.Padding.Top Then
                launchnumber = 14
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 14.0! And e.Y < MyPanel1.RowStyles(1).Height * 15.0! + MyPanel1.Padding.Top Then
                launchnumber = 15
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 15.0! And e.Y < MyPanel1.RowStyles(1).Height * 16.0! + MyPanel1.Padding.Top Then
                launchnumber = 16
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 16.0! And e.Y < MyPanel1.RowStyles(1).Height * 17.0! + MyPanel1.Padding.Top Then
                launchnumber = 17
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 17.0! And e.Y < MyPanel1.RowStyles(1).Height * 18.0! + MyPanel1.Padding.Top Then
                launchnumber = 18
            End If
            If launchnumber <> 0 Then
                launchnumber = launchnumber + 36
            End If
        End If
        ' Fourth column, offset by 54 to slots 55–72.
        If e.X > 10 + localwidth * 3 And e.X < localwidth * 4 + 10 Then
            If e.Y > MyPanel1.Padding.Top And e.Y < MyPanel1.RowStyles(1).Height + MyPanel1.Padding.Top Then
                launchnumber = 1
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height And e.Y < MyPanel1.RowStyles(1).Height * 2.0! + MyPanel1.Padding.Top Then
                launchnumber = 2
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 2.0! And e.Y < MyPanel1.RowStyles(1).Height * 3.0! + MyPanel1.Padding.Top Then
                launchnumber = 3
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 3.0! And e.Y < MyPanel1.RowStyles(1).Height * 4.0! + MyPanel1.Padding.Top Then
                launchnumber = 4
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 4.0! And e.Y < MyPanel1.RowStyles(1).Height * 5.0! + MyPanel1.Padding.Top Then
                launchnumber = 5
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 5.0! And e.Y < MyPanel1.RowStyles(1).Height * 6.0! + MyPanel1.Padding.Top Then
                launchnumber = 6
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 6.0! And e.Y < MyPanel1.RowStyles(1).Height * 7.0! + MyPanel1.Padding.Top Then
                launchnumber = 7
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 7.0! And e.Y < MyPanel1.RowStyles(1).Height * 8.0! + MyPanel1.Padding.Top Then
                launchnumber = 8
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 8.0! And e.Y < MyPanel1.RowStyles(1).Height * 9.0! + MyPanel1.Padding.Top Then
                launchnumber = 9
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 9.0! And e.Y < MyPanel1.RowStyles(1).Height * 10.0! + MyPanel1.Padding.Top Then
                launchnumber = 10
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 10.0! And e.Y < MyPanel1.RowStyles(1).Height * 11.0! + MyPanel1.Padding.Top Then
                launchnumber = 11
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 11.0! And e.Y < MyPanel1.RowStyles(1).Height * 12.0! + MyPanel1.Padding.Top Then
                launchnumber = 12
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 12.0! And e.Y < MyPanel1.RowStyles(1).Height * 13.0! + MyPanel1.Padding.Top Then
                launchnumber = 13
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 13.0! And e.Y < MyPanel1.RowStyles(1).Height * 14.0! + MyPanel1.Padding.Top Then
                launchnumber = 14
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 14.0! And e.Y < MyPanel1.RowStyles(1).Height * 15.0! + MyPanel1.Padding.Top Then
                launchnumber = 15
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 15.0! And e.Y < MyPanel1.RowStyles(1).Height * 16.0! + MyPanel1.Padding.Top Then
                launchnumber = 16
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 16.0! And e.Y < MyPanel1.RowStyles(1).Height * 17.0! + MyPanel1.Padding.Top Then
                launchnumber = 17
            End If
            If e.Y > MyPanel1.Padding.Top + MyPanel1.RowStyles(1).Height * 17.0! And e.Y < MyPanel1.RowStyles(1).Height * 18.0! + MyPanel1.Padding.Top Then
                launchnumber = 18
            End If
            If launchnumber <> 0 Then
                launchnumber = launchnumber + 54
            End If
        End If
        ' A miss, or a point on an edge, ends the handler with no menu and no launch.
        If launchnumber = 0 Then Exit Sub
        ' Gives (currentpage - 1) * 72 for pages 1–18. Any other currentpage leaves it at 0, which
        ' acts like page 1. For example, page 3 gives 144, so slot 22 launches entry 166.
        Dim launchpage As Integer
        If currentpage = 1 Then launchpage = 0
        If currentpage = 2 Then launchpage = 72
        If currentpage = 3 Then launchpage = 144
        If currentpage = 4 Then launchpage = 216
        If currentpage = 5 Then launchpage = 288
        If currentpage = 6 Then launchpage = 360
        If currentpage = 7 Then launchpage = 432
        If currentpage = 8 Then launchpage = 504
        If currentpage = 9 Then launchpage = 576
        If currentpage = 10 Then launchpage = 648
        If currentpage = 11 Then launchpage = 720
        If currentpage = 12 Then launchpage = 792
        If currentpage = 13 Then launchpage = 864
        If currentpage = 14 Then launchpage = 936
        If currentpage = 15 Then launchpage = 1008
        If currentpage = 16 Then launchpage = 1080
        If currentpage = 17 Then launchpage = 1152
        If currentpage = 18 Then launchpage = 1224
        ' whichbutton and editwhichbutton get the slot within the page (1–72), not the
        ' page-adjusted number used for launching.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            whichbutton = launchnumber
            editwhichbutton = launchnumber
            ' The cursor position is converted to form client coordinates because the menu is
            ' shown relative to the form, while e.X and e.Y are relative to the panel.
            Dim currentpoint As Point = Me.PointToClient(MousePosition)

            ' Results 2 and 3 from checkpassword both stop the menu from showing. Any other result
            ' lets it show.
            Dim showresult As Integer = checkpassword(whichbutton)
            If showresult = 3 Then
                Exit Sub
            End If
            If showresult = 2 Then
                Exit Sub
            End If
            Dim p As New Point(currentpoint.X, currentpoint.Y)
            ContextMenuStrip1.Show(Me, p)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' launch() takes no argument, so its target goes through launchwhat, which has to be
            ' assigned first.
            launchwhat = launchnumber + launchpage
            launch()
        End If
    End Sub

    ''' <summary>
    ''' Empty, so the panel gets only its default painting.
    ''' </summary>
    Private Sub MyPanel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyPanel1.Paint

    End Sub

    ''' <summary>
    ''' Sets one uniform margin for the 72 slot buttons based on the form's height: 4 below 876, 6
    ''' above 1080, and 5 from 876 to 1080. button72's left margin is checked first as a marker that
    ''' the current band is already applied, which avoids rescanning all 72 names on every Resize.
    ''' </summary>
    Private Sub MyPanel1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyPanel1.Resize
        On Error Resume Next
        ' Typed PanelEx, so each control in MyPanel1.Controls is cast to PanelEx as the inner loop
        ' walks them.
        Dim b1 As PanelEx
        If Me.Height < 876 Then
            If button72.Margin.Left = 4 Then
                Exit Sub
            End If
            For scanloop = 1 To 72
                ' Format with "#" writes the number with no padding, giving "button1" through
                ' "button72". The comparison upper-cases and trims both sides, so case and
                ' surrounding spaces don't matter.
                Dim scanloopbutton = "button" & Format(scanloop, "#")
                For Each b1 In MyPanel1.Controls
                    If b1.Name.ToUpper().Trim() = scanloopbutton.ToUpper().Trim() Then
                        Exit For
                    End If
                Next
                ' Padding is a structure, so it can't be changed in place through the Margin
                ' property. A new value is built with All setting all four sides, then assigned
                ' whole.
                Dim newmargin As System.Windows.Forms.Padding
                newmargin.All = 4
                b1.Margin = newmargin
            Next
        ElseIf Me.Height > 1080 Then
            ' Same marker check for the band above 1080.
            If button72.Margin.Left = 6 Then Exit Sub
            For scanloop = 1 To 72
                Dim scanloopbutton = "button" & Format(scanloop, "#")
                For Each b1 In MyPanel1.Controls
                    If b1.Name.ToUpper().Trim() = scanloopbutton.ToUpper().Trim() Then
                        Exit For
                    End If
                Next
                Dim newmargin As System.Windows.Forms.Padding
                newmargin.All = 6
                b1.Margin = newmargin
            Next
        Else
            ' Same marker check for the middle band.
            If button72.Margin.Left = 5 Then
                Exit Sub
            End If
            For scanloop = 1 To 72
                Dim scanloopbutton = "button" & Format(scanloop, "#")
                For Each b1 In MyPanel1.Controls
                    If b1.Name.ToUpper().Trim() = scanloopbutton.ToUpper().Trim() Then
                        Exit For
                    End If
                Next
                Dim newmargin As System.Windows.Forms.Padding
                newmargin.All = 5
                b1.Margin = newmargin
            Next
        End If
    End Sub

    ''' <summary>
    ''' Empty. Presses on button18 are handled by MouseDown, MouseUp and the drag-drop path.
    ''' </summary>
    Private Sub button18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button18.Click

    End Sub

    ''' <summary>
    ''' Handles a drop on slot 18 of the current page. Text drops normally come from MouseDown,
    ''' which sends a page-adjusted slot number. Its own number launches the slot, any other number
    ''' goes to dropmenuitem(), and everything else is read as shell items and passed to
    ''' dofiledrop().
    ''' </summary>
    Private Sub button18_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button18.DragDrop
        ' Any error jumps to DropFailed, which ends the handler without a message, so a failed
        ' drop just has no effect.
        On Error GoTo DropFailed
        ' Pairs with buttondown(18) in MouseDown. DoEvents then lets pending messages run before
        ' the drop is processed.
        buttonup(18)
        Application.DoEvents()
        ' A file list takes priority. Text is looked at only when no file list is present.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = False Then
            If e.Data.GetDataPresent(DataFormats.Text) Then
                ' Same page offset as in the panel handler: (currentpage - 1) * 72, or 0 outside
                ' pages 1–18.
                Dim launchpage As Integer
                If currentpage = 1 Then launchpage = 0
                If currentpage = 2 Then launchpage = 72
                If currentpage = 3 Then launchpage = 144
                If currentpage = 4 Then launchpage = 216
                If currentpage = 5 Then launchpage = 288
                If currentpage = 6 Then launchpage = 360
                If currentpage = 7 Then launchpage = 432
                If currentpage = 8 Then launchpage = 504
                If currentpage = 9 Then launchpage = 576
                If currentpage = 10 Then launchpage = 648
                If currentpage = 11 Then launchpage = 720
                If currentpage = 12 Then launchpage = 792
                If currentpage = 13 Then launchpage = 864
                If currentpage = 14 Then launchpage = 936
                If currentpage = 15 Then launchpage = 1008
                If currentpage = 16 Then launchpage = 1080
                If currentpage = 17 Then launchpage = 1152
                If currentpage = 18 Then launchpage = 1224
                ' MouseUp doesn't launch on the left button. button18 launches here instead, when
                ' the dragged text equals its own page-adjusted number, for example "90" on page
                ' 2.
                If Format((18 + launchpage), "#") = e.Data.GetData(DataFormats.Text) Then
                    launchwhat = 18 + launchpage
                    launch()
                ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                    dropsource = Val(e.Data.GetData(DataFormats.Text))
                    droptarget2 = 18 + launchpage
                    createcache = 0
                    dropmenuitem()
                End If
            Else
                ' Create a ShellItemArray from the DataObject.
                ShellObj = ShellObjectCollection.FromDataObject(e.Data)

                ' Use the array from here on
                droppingon = 18

                ' droppingon is 18 without the page offset, unlike droptarget2, and ShellObj has
                ' to be filled before dofiledrop() is called.
                dofiledrop()
            End If
        Else

            ' Create a ShellItemArray from the DataObject.
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)

            ' Use the array from here on
            droppingon = 18
            ' Real file lists take the same shell-item path as the non-text branch above.
            dofiledrop()
        End If
        ' Keeps a normal finish from running into the DropFailed label.
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' Sets the effect that decides whether a drop is accepted. Text gets Move, which matches the
    ''' drag started in MouseDown. A shell ID list gets whatever the source allows, and this
    ''' overrides Move when both formats are present. A file list without a shell ID list is given
    ''' no effect here.
    ''' </summary>
    Private Sub button18_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button18.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.FileDrop) = False Then
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Move
            End If
            If e.Data.GetDataPresent("Shell IDList Array") Then e.Effect = e.AllowedEffect
        Else
            If e.Data.GetDataPresent("Shell IDList Array") Then e.Effect = e.AllowedEffect
        End If
    End Sub

    ''' <summary>
    ''' Starts a drag that carries slot 18's page-adjusted number as text for every button except
    ''' the right one. A right press only calls buttondown and leaves the menu to MouseUp.
    ''' </summary>
    Private Sub button18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button18.MouseDown
        On Error Resume Next
        ' Runs before the right-button exit, so every press gets it, whatever the button.
        buttondown(18)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim launchpage As Integer
        If currentpage = 1 Then launchpage = 0
        If currentpage = 2 Then launchpage = 72
        If currentpage = 3 Then launchpage = 144
        If currentpage = 4 Then launchpage = 216
        If currentpage = 5 Then launchpage = 288
        If currentpage = 6 Then launchpage = 360
        If currentpage = 7 Then launchpage = 432
        If currentpage = 8 Then launchpage = 504
        If currentpage = 9 Then launchpage = 576
        If currentpage = 10 Then launchpage = 648
        If currentpage = 11 Then launchpage = 720
        If currentpage = 12 Then launchpage = 792
        If currentpage = 13 Then launchpage = 864
        If currentpage = 14 Then launchpage = 936
        If currentpage = 15 Then launchpage = 1008
        If currentpage = 16 Then launchpage = 1080
        If currentpage = 17 Then launchpage = 1152
        If currentpage = 18 Then launchpage = 1224
        ' The text payload, not the control the drag starts from, tells DragDrop which slot is the
        ' source: "18" on page 1, "90" on page 2. DoDragDrop doesn't return until the drag ends.
        button1.DoDragDrop(Format((18 + launchpage), "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' greeting() takes no argument, so the hovered slot goes through greetingbutton.
    ''' </summary>
    Private Sub button18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button18.MouseMove
        On Error Resume Next
        greetingbutton = 18
        greeting()
    End Sub

    ''' <summary>
    ''' A right release opens the context menu for slot 18, behind the same checkpassword gate as
    ''' the panel. A left release does nothing here.
    ''' </summary>
    Private Sub button18_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button18.MouseUp
        On Error Resume Next
        buttonup(18)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Slot within the page, with no page offset, as in the panel handler.
            whichbutton = 18
            editwhichbutton = 18
            Dim currentpoint As Point = Me.PointToClient(MousePosition)

            ' Results 2 and 3 both stop the menu. Any other result shows it at the cursor.
            Dim showresult As Integer = checkpassword(whichbutton)
            If showresult = 3 Then
                Exit Sub
            End If
            If showresult = 2 Then
                Exit Sub
            End If
            Dim p As New Point(currentpoint.X, currentpoint.Y)
            ContextMenuStrip1.Show(Me, p)
        End If
    End Sub

    Private Sub button18_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles button18.Resize

    End Sub

    ''' <summary>
    ''' Acts only when locked is 1 and Shift is held. It resets to page 1 and then calls
    ''' ButtonItem116_Click directly, with no sender.
    ''' </summary>
    Private Sub Bar1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bar1.DoubleClick
        On Error Resume Next
        If locked = 1 Then
            If ShiftDown() = True Then


                ' currentpage is set before the call, so ButtonItem116_Click already sees page 1.
                currentpage = 1
                ButtonItem116_Click(Nothing, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' greetingbutton 0 stands for the bar rather than a slot when greeting() runs.
    ''' </summary>
    Private Sub Bar1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bar1.MouseMove
        On Error Resume Next
        greetingbutton = 0
        greeting()
    End Sub

    Private Sub Bar1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bar1.Resize

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this declaration doesn't attach it to any event, and its body is
    ''' empty.
    ''' </summary>
    Private Sub Form1_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Like ResizeBegin, it has no Handles clause and an empty body.
    ''' </summary>
    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
