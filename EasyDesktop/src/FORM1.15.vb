' Starts drag-and-drop operations from the tile panels numbered 27 through 44 on a paged grid.
' Each MouseDown handler first passes its fixed tile number to buttondown and processes pending
' window messages, then stops there on a right-click. For any other mouse button it converts the
' shared currentpage value into an offset of 72 per page. It then starts a Move drag whose data is
' the resulting number as a string, so the drop side receives a position counted across all pages
' rather than on the visible page. Every handler runs under On Error Resume Next, so a failing
' step is skipped and the following lines still run.
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.DirectoryServices
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Partial Public Class Form1

    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' These four panels are declared WithEvents so that the Handles clauses on the button39
    ''' through button42 MouseDown handlers below can attach to them.
    ''' </summary>
    Friend WithEvents button42 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button41 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button40 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button39 As DevComponents.DotNetBar.PanelEx


    ''' <summary>
    ''' Tile 27 calls buttondown(27) for every mouse button, and for non-right buttons it starts a
    ''' drag carrying the tile's page-adjusted number. DoDragDrop runs its own modal loop until the
    ''' drop or cancel, so this handler returns only after the drag has finished.
    ''' </summary>
    Private Sub button27_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button27.MouseDown
        ' Any runtime error in buttondown, the page lookup or the drag itself is ignored and
        ' execution resumes at the next line, so a failure inside buttondown still lets the drag
        ' start.
        On Error Resume Next
        buttondown(27)
        ' Handles messages already queued, including any caused by buttondown, before DoDragDrop
        ' takes over the message loop. Other handlers can run during this call, and currentpage is
        ' read only after it returns.
        Application.DoEvents()
        ' A right-click stops here after buttondown has already run, so the right button never
        ' starts a drag but still gets the buttondown treatment.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        ' tv works out to 72 × (currentpage − 1) for pages 1 to 18. For any other currentpage,
        ' none of the tests match and tv keeps its default of 0, so the payload falls back to the
        ' bare tile number.
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Example: on page 3, tv = 144 and the data is "171"; on page 1 it is "27". Formatting
        ' with "#" yields the plain integer digits, and because the sum is at least 27 the string
        ' is never empty. Move is the only effect offered to the target.
        button27.DoDragDrop(Format(27 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 28 follows the same pattern as tile 27. Each handler hard-codes its own number twice,
    ''' once in the buttondown call and once in the payload, and both must change together when a
    ''' handler is copied for a new tile.
    ''' </summary>
    Private Sub button28_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button28.MouseDown
        On Error Resume Next
        buttondown(28)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 18 gives tv = 1224 and data "1252", the largest value this handler can produce for
        ' tile 28.
        button28.DoDragDrop(Format(28 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 29 runs the same sequence: buttondown, then the message pump, the right-button exit,
    ''' the page offset and finally the drag.
    ''' </summary>
    Private Sub button29_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button29.MouseDown
        On Error Resume Next
        buttondown(29)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' On page 2 the offset is 72, so tile 29 drags "101". The numbers for any one tile differ
        ' by exactly 72 from one page to the next.
        button29.DoDragDrop(Format(29 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 30 handler. The right-button test compares only e.Button, so a press that combines
    ''' right with another button does not match and still starts a drag.
    ''' </summary>
    Private Sub button30_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button30.MouseDown
        On Error Resume Next
        buttondown(30)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 4 gives tv = 72 × 3 = 216, so tile 30 sends "246".
        button30.DoDragDrop(Format(30 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 31 handler. buttondown receives the on-page tile number 31, never the page-adjusted
    ''' value that goes into the drag data.
    ''' </summary>
    Private Sub button31_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button31.MouseDown
        On Error Resume Next
        buttondown(31)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 5: tv = 288 and the data is "319".
        button31.DoDragDrop(Format(31 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 32 handler. The page tests are independent If lines rather than an ElseIf chain, but
    ''' their conditions exclude each other, so at most one assignment to tv takes effect.
    ''' </summary>
    Private Sub button32_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button32.MouseDown
        On Error Resume Next
        buttondown(32)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 6: tv = 360 and tile 32 drags "392".
        button32.DoDragDrop(Format(32 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 33 handler. It uses the same 72-slot stride as the other handlers, so tile n on page p
    ''' always maps to 72 × (p − 1) + n.
    ''' </summary>
    Private Sub button33_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button33.MouseDown
        On Error Resume Next
        buttondown(33)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 7: tv = 432 and the data is "465".
        button33.DoDragDrop(Format(33 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 34 handler. tv is an Integer local that starts at 0 on each call, so no offset carries
    ''' over from an earlier press.
    ''' </summary>
    Private Sub button34_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button34.MouseDown
        On Error Resume Next
        buttondown(34)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 8: tv = 504 and tile 34 sends "538".
        button34.DoDragDrop(Format(34 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 35 handler. Because of On Error Resume Next, an error raised while reading currentpage
    ''' leaves tv at 0 rather than aborting the handler.
    ''' </summary>
    Private Sub button35_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button35.MouseDown
        On Error Resume Next
        buttondown(35)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 9: tv = 576 and the data is "611".
        button35.DoDragDrop(Format(35 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 36 handler. It follows the same order as the others, with buttondown and DoEvents
    ''' before the button test and the page lookup after it.
    ''' </summary>
    Private Sub button36_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button36.MouseDown
        On Error Resume Next
        buttondown(36)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 10: tv = 648 and tile 36 drags "684".
        button36.DoDragDrop(Format(36 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 37 handler. currentpage is read after Application.DoEvents, so a page change handled
    ''' during that call decides the offset.
    ''' </summary>
    Private Sub button37_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button37.MouseDown
        On Error Resume Next
        buttondown(37)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 11: tv = 720 and the data is "757".
        button37.DoDragDrop(Format(37 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 38 handler. A right-click still reaches buttondown(38) before the early exit.
    ''' </summary>
    Private Sub button38_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button38.MouseDown
        On Error Resume Next
        buttondown(38)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 12: tv = 792 and tile 38 sends "830".
        button38.DoDragDrop(Format(38 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 39 handler, bound through the button39 field declared WithEvents at the top of this
    ''' part of the class.
    ''' </summary>
    Private Sub button39_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button39.MouseDown
        On Error Resume Next
        buttondown(39)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 13: tv = 864 and the data is "903".
        button39.DoDragDrop(Format(39 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 40 handler, attached through the button40 field declared above.
    ''' </summary>
    Private Sub button40_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button40.MouseDown
        On Error Resume Next
        buttondown(40)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 14: tv = 936 and tile 40 drags "976".
        button40.DoDragDrop(Format(40 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 41 handler, attached through the button41 field declared above.
    ''' </summary>
    Private Sub button41_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button41.MouseDown
        On Error Resume Next
        buttondown(41)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 15: tv = 1008 and the data is "1049".
        button41.DoDragDrop(Format(41 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 42 handler, attached through the button42 field declared above.
    ''' </summary>
    Private Sub button42_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button42.MouseDown
        On Error Resume Next
        buttondown(42)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 16: tv = 1080 and tile 42 sends "1122".
        button42.DoDragDrop(Format(42 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 43 handler. The drag source is the panel itself, and a Move effect is the only one it
    ''' offers.
    ''' </summary>
    Private Sub button43_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button43.MouseDown
        On Error Resume Next
        buttondown(43)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 17: tv = 1152 and the data is "1195".
        button43.DoDragDrop(Format(43 + tv, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Tile 44 handler, the last one here, with the same sequence as tile 27.
    ''' </summary>
    Private Sub button44_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles button44.MouseDown
        On Error Resume Next
        buttondown(44)
        Application.DoEvents()
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        Dim tv As Integer
        If currentpage = 1 Then tv = 0
        If currentpage = 2 Then tv = 72
        If currentpage = 3 Then tv = 72 * 2
        If currentpage = 4 Then tv = 72 * 3
        If currentpage = 5 Then tv = 72 * 4
        If currentpage = 6 Then tv = 72 * 5
        If currentpage = 7 Then tv = 72 * 6
        If currentpage = 8 Then tv = 72 * 7
        If currentpage = 9 Then tv = 72 * 8
        If currentpage = 10 Then tv = 72 * 9
        If currentpage = 11 Then tv = 72 * 10
        If currentpage = 12 Then tv = 72 * 11
        If currentpage = 13 Then tv = 72 * 12
        If currentpage = 14 Then tv = 72 * 13
        If currentpage = 15 Then tv = 72 * 14
        If currentpage = 16 Then tv = 72 * 15
        If currentpage = 17 Then tv = 72 * 16
        If currentpage = 18 Then tv = 72 * 17
        ' Page 18 gives tv = 1224 and the data "1268". If currentpage is 0 or 19, tv stays 0 and
        ' the data is "44", the same as on page 1.
        button44.DoDragDrop(Format(44 + tv, "#"), DragDropEffects.Move)
    End Sub

End Class
