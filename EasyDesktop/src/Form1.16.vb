' Handles mouse presses on tiles 45 through 62 of a paged tile grid, turning each press into a
' drag whose data is the tile's slot number across all pages. Every press handler follows the same
' order: highlight the tile through buttondown, pump pending window messages, stop on a right
' press, then work out the page offset from the shared currentpage value and start a move-only
' drag from the pressed panel. currentpage is only read here, never written, so the offset
' reflects whatever page the rest of the form has set by the time the messages are pumped. Tile 51
' also calls buttonup when the pointer leaves it. Each handler swallows its runtime errors instead
' of raising them.
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses on button57, button58 and button59 below bind to
    ''' these panels; assigning a different PanelEx to one of these fields moves its MouseDown
    ''' handler to the new panel and detaches it from the old one.
    ''' </summary>
    Friend WithEvents button59 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button58 As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' While a field holds Nothing, no panel is attached to it, so the handler for that tile has no
    ''' events to receive.
    ''' </summary>
    Friend WithEvents button57 As DevComponents.DotNetBar.PanelEx

    ''' <summary>
    ''' Press handler for tile 45. It highlights the tile on any button, and only a non-right press
    ''' goes on to start a drag. The drag carries the tile's overall slot number, which is the tile
    ''' number plus 72 for each earlier page. For example, tile 45 on page 3 carries 45 + 144 = 189.
    ''' Every handler below repeats this same page table, so a change to the page size of 72 or to
    ''' the page count must be made in all of them alike.
    ''' </summary>
    Private Sub button45_MouseDown(sender As Object, e As MouseEventArgs) Handles button45.MouseDown
        ' Any runtime error in this handler, including one raised by buttondown or DoDragDrop, is
        ' skipped silently and execution continues at the next statement. A failed highlight
        ' therefore still lets the drag start.
        On Error Resume Next
        ' Runs before the button check, so a right press highlights the tile as well.
        buttondown(45)
        ' DoDragDrop below does not return until the drag ends. Pumping queued window messages
        ' first gives any repaint from the highlight a chance to run before that loop begins.
        Application.DoEvents()
        ' A right press stops here, after highlighting and without dragging.
        If e.Button = MouseButtons.Right Then
            ' Returning here builds no drag data at all, so no drop target receives anything from
            ' a right press, and the highlight stays as buttondown left it.
            Exit Sub
        End If
        ' Starts at 0. If currentpage is outside 1 to 18, no branch matches and the tile is
        ' treated as being on page 1. For example, tile 45 would carry 45 on page 19.
        Dim add As Integer
        ' Each branch sets add to 72 times (currentpage - 1). The branches are independent Ifs and
        ' at most one can match.
        If currentpage = 1 Then
            ' Page 1 adds nothing, so tile 45 carries plain 45 and the slot equals the tile
            ' number.
            add = 0
        End If
        If currentpage = 2 Then
            ' From page 2 on, whole pages of 72 are added, so tile 45 carries 117 here; the slots
            ' for tiles 45 to 62 are 45 to 62 on page 1 and 117 to 134 on page 2, and ranges this
            ' narrow on different pages cannot overlap.
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            ' Page 9 adds 576, so tile 45 carries 621. A slot s maps back to tile ((s - 1) Mod 72)
            ' + 1 and page ((s - 1) \ 72) + 1; for 621 that gives tile 45 and page 9.
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        ' Page 18 is the highest page handled. Here tile 45 carries 45 + 1224 = 1269, and the
        ' largest slot any tile here can carry is 62 + 1224 = 1286.
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The slot travels as a String, so the drop side receives text. The "#" format gives plain
        ' digits with no separators. Only a Move effect is offered to drop targets.
        button45.DoDragDrop(Format(45 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 46. On page 2 it carries 46 + 72 = 118.
    ''' </summary>
    Private Sub button46_MouseDown(sender As Object, e As MouseEventArgs) Handles button46.MouseDown
        On Error Resume Next
        ' The tile number passed to buttondown is the same literal that is added to the offset at
        ' the end, so the highlighted tile and the dragged slot refer to one tile; changing one
        ' without the other splits them.
        buttondown(46)
        ' Because messages are pumped here, a page switch already queued is handled before
        ' currentpage is read below, and the drag then uses the new page.
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' On page 2 the text sent is 118, which maps back to tile ((118 - 1) Mod 72) + 1 = 46 on
        ' page ((118 - 1) \ 72) + 1 = 2.
        button46.DoDragDrop(Format(46 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 47. On page 18 it carries 47 + 1224 = 1271.
    ''' </summary>
    Private Sub button47_MouseDown(sender As Object, e As MouseEventArgs) Handles button47.MouseDown
        ' If DoDragDrop itself raises, Resume Next just falls through to End Sub, so a failed drag
        ' ends the handler without any message.
        On Error Resume Next
        buttondown(47)
        Application.DoEvents()
        ' Only the right button is filtered out; a left, middle or extra-button press goes on to
        ' the drag.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            ' Page 18 has the largest offset in the table, 1224, so tile 47 carries 1271, far
            ' inside the Integer range.
            add = 72 * 17
        End If
        ' The effect returned by DoDragDrop is not checked, so this handler behaves the same
        ' whether the drop was accepted, refused or cancelled.
        button47.DoDragDrop(Format(47 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 48. On page 5 it carries 48 + 288 = 336.
    ''' </summary>
    Private Sub button48_MouseDown(sender As Object, e As MouseEventArgs) Handles button48.MouseDown
        On Error Resume Next
        buttondown(48)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        ' As a local, add is reset on every press, so an offset from an earlier press or from
        ' another tile cannot leak into this one.
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        ' Page 5 adds 72 * 4 = 288, so tile 48 carries 336.
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The drag is started from button48 itself, which makes this panel the drag source until
        ' the drag loop ends.
        button48.DoDragDrop(Format(48 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 49. On page 10 it carries 49 + 648 = 697.
    ''' </summary>
    Private Sub button49_MouseDown(sender As Object, e As MouseEventArgs) Handles button49.MouseDown
        On Error Resume Next
        ' With Resume Next in force, an error inside buttondown leaves the tile unhighlighted, but
        ' the press still pumps messages and, for a non-right press, drags.
        buttondown(49)
        ' Pumping messages here can also run other handlers, including another tile's MouseDown,
        ' before this one finishes.
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        ' Page 10 adds 72 * 9 = 648, so tile 49 carries 697; 697 maps back to tile ((697 - 1) Mod
        ' 72) + 1 = 49.
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' A drop target that allows only Copy gets no drop, because Move is the only effect
        ' offered.
        button49.DoDragDrop(Format(49 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 50. On page 3 it carries 50 + 144 = 194.
    ''' </summary>
    Private Sub button50_MouseDown(sender As Object, e As MouseEventArgs) Handles button50.MouseDown
        On Error Resume Next
        buttondown(50)
        Application.DoEvents()
        ' The button is read from the event arguments captured at the press, so releasing it while
        ' messages were pumped does not change this check.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        ' Page 3 adds 144, so tile 50 carries 194, which lies between page 3's lowest slot here,
        ' 45 + 144 = 189, and its highest, 62 + 144 = 206.
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The text holds digits only, 194 on page 3, so a drop handler reading it as a String can
        ' parse it straight back to an Integer.
        button50.DoDragDrop(Format(50 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 51. On page 7 it carries 51 + 432 = 483.
    ''' </summary>
    Private Sub button51_MouseDown(sender As Object, e As MouseEventArgs) Handles button51.MouseDown
        On Error Resume Next
        ' Tile 51 is highlighted here on the press, while buttonup in button51_MouseLeave below
        ' runs when the pointer moves off it.
        buttondown(51)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        ' Page 7 adds 72 * 6 = 432, so tile 51 carries 483.
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' Moving the pointer off the tile during the drag does not end it; the drag loop keeps
        ' running until the button is released or the drag is cancelled.
        button51.DoDragDrop(Format(51 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Fires on every pointer exit from tile 51, whether or not a press came first. This means
    ''' buttonup(51) can run without a preceding buttondown(51) and must tolerate that. Errors from
    ''' it are skipped silently.
    ''' </summary>
    Private Sub button51_MouseLeave(sender As Object, e As EventArgs) Handles button51.MouseLeave
        On Error Resume Next
        buttonup(51)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 52. On page 4 it carries 52 + 216 = 268.
    ''' </summary>
    Private Sub button52_MouseDown(sender As Object, e As MouseEventArgs) Handles button52.MouseDown
        On Error Resume Next
        buttondown(52)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        ' Page 4 adds 216, so tile 52 carries 268; the remaining comparisons still run after this
        ' match.
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' 268 maps back to tile ((268 - 1) Mod 72) + 1 = 52 and page ((268 - 1) \ 72) + 1 = 4.
        button52.DoDragDrop(Format(52 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 53. On page 6 it carries 53 + 360 = 413.
    ''' </summary>
    Private Sub button53_MouseDown(sender As Object, e As MouseEventArgs) Handles button53.MouseDown
        On Error Resume Next
        buttondown(53)
        Application.DoEvents()
        ' A right press on tile 53 leaves it highlighted with no drag, and nothing in this handler
        ' clears that highlight.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        ' Page 6 adds 72 * 5 = 360, so tile 53 carries 413.
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The smallest value given to Format here is 53 and add is not negative, so the number
        ' formatted is positive on every page.
        button53.DoDragDrop(Format(53 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 54. On page 8 it carries 54 + 504 = 558.
    ''' </summary>
    Private Sub button54_MouseDown(sender As Object, e As MouseEventArgs) Handles button54.MouseDown
        ' From here on, an error in any statement makes execution go on with the next one, so the
        ' page checks below still run even if the highlight failed.
        On Error Resume Next
        buttondown(54)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        ' Page 8 adds 504, so tile 54 carries 558, which maps back to page ((558 - 1) \ 72) + 1 =
        ' 8.
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' Tile 54's slot on any page is tile 45's slot on that page plus 9, since both get the
        ' same offset.
        button54.DoDragDrop(Format(54 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 55. On page 9 it carries 55 + 576 = 631.
    ''' </summary>
    Private Sub button55_MouseDown(sender As Object, e As MouseEventArgs) Handles button55.MouseDown
        On Error Resume Next
        ' buttondown receives the bare tile number, 55, not the page-adjusted slot, so it is given
        ' the same value on every page.
        buttondown(55)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        ' Page 9 adds 576, so tile 55 carries 631.
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The slot string is built before the drag begins, so a page change during the drag does
        ' not alter the value already sent.
        button55.DoDragDrop(Format(55 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 56. On page 11 it carries 56 + 720 = 776.
    ''' </summary>
    Private Sub button56_MouseDown(sender As Object, e As MouseEventArgs) Handles button56.MouseDown
        On Error Resume Next
        buttondown(56)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            ' Leaving before the offset table means currentpage is not read at all on a right
            ' press.
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        ' Page 11 adds 720, so tile 56 carries 776; page 11's slots for tiles 45 to 62 run from
        ' 765 to 782.
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' Tile 56 sits 11 slots above tile 45 on every page: 776 against 765 on page 11.
        button56.DoDragDrop(Format(56 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 57. On page 12 it carries 57 + 792 = 849.
    ''' </summary>
    Private Sub button57_MouseDown(sender As Object, e As MouseEventArgs) Handles button57.MouseDown
        On Error Resume Next
        ' This is the first thing that runs after a press on the panel held in the button57 field
        ' declared at the top of the class.
        buttondown(57)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        ' Page 12 adds 792, so tile 57 carries 849.
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' 849 maps back to tile ((849 - 1) Mod 72) + 1 = 57 and page ((849 - 1) \ 72) + 1 = 12.
        button57.DoDragDrop(Format(57 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 58. On page 13 it carries 58 + 864 = 922.
    ''' </summary>
    Private Sub button58_MouseDown(sender As Object, e As MouseEventArgs) Handles button58.MouseDown
        On Error Resume Next
        buttondown(58)
        Application.DoEvents()
        ' A middle press on tile 58 passes this check and drags exactly as a left press would.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        ' Page 13 adds 864, so tile 58 carries 922; on page 12 the same tile carried 850, exactly
        ' 72 less.
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' The call names the field directly instead of using sender, so the drag source is
        ' whatever panel button58 holds at this moment.
        button58.DoDragDrop(Format(58 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 59. On page 14 it carries 59 + 936 = 995.
    ''' </summary>
    Private Sub button59_MouseDown(sender As Object, e As MouseEventArgs) Handles button59.MouseDown
        On Error Resume Next
        buttondown(59)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        ' Page 14 adds 936, so tile 59 carries 995.
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' 995 maps back to tile ((995 - 1) Mod 72) + 1 = 59 and page ((995 - 1) \ 72) + 1 = 14.
        button59.DoDragDrop(Format(59 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 60. On page 15 it carries 60 + 1008 = 1068.
    ''' </summary>
    Private Sub button60_MouseDown(sender As Object, e As MouseEventArgs) Handles button60.MouseDown
        On Error Resume Next
        buttondown(60)
        Application.DoEvents()
        ' The check comes after the pump, so even on a right press queued messages, and any
        ' handlers they trigger, run first.
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        ' Page 15 adds 1008, so tile 60 carries 1068.
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' Across the 18 pages tile 60 carries 60, 132, 204 and so on up to 60 + 1224 = 1284, each
        ' 72 apart.
        button60.DoDragDrop(Format(60 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 61. On page 16 it carries 61 + 1080 = 1141.
    ''' </summary>
    Private Sub button61_MouseDown(sender As Object, e As MouseEventArgs) Handles button61.MouseDown
        On Error Resume Next
        ' Tile 61 is highlighted before the page is looked at, so the highlight does not depend on
        ' currentpage.
        buttondown(61)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        Dim add As Integer
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        ' Page 16 adds 1080, so tile 61 carries 1141.
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' 1141 maps back to tile ((1141 - 1) Mod 72) + 1 = 61 and page ((1141 - 1) \ 72) + 1 = 16.
        button61.DoDragDrop(Format(61 + add, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same as button45_MouseDown, for tile 62. On page 17 it carries 62 + 1152 = 1214. Tile 62 is
    ''' the highest tile number here, so it sets the largest slot on each page.
    ''' </summary>
    Private Sub button62_MouseDown(sender As Object, e As MouseEventArgs) Handles button62.MouseDown
        On Error Resume Next
        buttondown(62)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            ' Leaving here skips the drag for the highest tile as well, so a right press sends no
            ' slot.
            Exit Sub
        End If
        Dim add As Integer
        ' On page 1 tile 62 carries just 62, the top of page 1's slots for tiles 45 to 62.
        If currentpage = 1 Then
            add = 0
        End If
        If currentpage = 2 Then
            add = 72
        End If
        If currentpage = 3 Then
            add = 72 * 2
        End If
        If currentpage = 4 Then
            add = 72 * 3
        End If
        If currentpage = 5 Then
            add = 72 * 4
        End If
        If currentpage = 6 Then
            add = 72 * 5
        End If
        If currentpage = 7 Then
            add = 72 * 6
        End If
        If currentpage = 8 Then
            add = 72 * 7
        End If
        If currentpage = 9 Then
            add = 72 * 8
        End If
        If currentpage = 10 Then
            add = 72 * 9
        End If
        If currentpage = 11 Then
            add = 72 * 10
        End If
        If currentpage = 12 Then
            add = 72 * 11
        End If
        If currentpage = 13 Then
            add = 72 * 12
        End If
        If currentpage = 14 Then
            add = 72 * 13
        End If
        If currentpage = 15 Then
            add = 72 * 14
        End If
        If currentpage = 16 Then
            add = 72 * 15
        End If
        If currentpage = 17 Then
            add = 72 * 16
        End If
        If currentpage = 18 Then
            add = 72 * 17
        End If
        ' From tile 62 on one page to tile 45 on the next, the slots jump by 55: 62 on page 1 is
        ' followed by 117 on page 2.
        button62.DoDragDrop(Format(62 + add, "#"), DragDropEffects.Move)
    End Sub

End Class
