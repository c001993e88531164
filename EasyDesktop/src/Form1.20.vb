' Sets the mouse cursor shown while a drag is under way from any of button24 through button60.
' Each of the 37 handlers is tied by its Handles clause to one button's GiveFeedback event.
' Windows Forms raises that event on the drag source again and again during DoDragDrop. All
' handlers run the same steps: stop unless the left mouse button is held, take over cursor choice
' from the framework, then pick a cursor from e.Effect. Any effect with the Move bit gets the
' dragcursor field, None gets the no-entry cursor, and anything else gets the arrow. The
' dragcursor field is the only shared state, and the handlers only read it.
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro
Imports DevExpress.XtraTab
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Helpers
Imports Microsoft.Win32
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Drawing

Partial Public Class Form1
    Inherits XtraForm

    ''' <summary>
    ''' Raised on button24 while it is the source of a running drag. It only changes the cursor and
    ''' leaves e.Effect, and so the drop outcome, as it was.
    ''' </summary>
    Private Sub button24_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button24.GiveFeedback
        ' A run-time error on any later line is skipped and execution goes on with the next line,
        ' so the handler always returns normally to the drag loop.
        On Error Resume Next
        ' Button state is read live from Control.MouseButtons because GiveFeedbackEventArgs
        ' carries none. When the left button is up, the early exit leaves UseDefaultCursors at its
        ' default of True, so the framework's own drag cursors show.
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' This must be set before Cursor.Current is assigned. Otherwise the framework applies its
        ' standard drag cursor after the handler returns, replacing the choice made below.
        e.UseDefaultCursors = False
        ' The mask test matches any effect that has the Move bit. For Move Or Copy, 3 And 2 = 2,
        ' so the dragcursor field is shown even when the target would also accept a copy.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' Only a target that takes no drop gets the "not allowed" cursor; Copy or Link alone
            ' gets the default one.
            Cursor.Current = Cursors.No
        Else
            ' Reached for Copy alone (1 And 2 = 0, and 1 is not None), for Link alone, and for
            ' their combinations.
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Works the same as button24's handler but is bound to button25. sender is never read, so only
    ''' the Handles clause ties the handler to its button.
    ''' </summary>
    Private Sub button25_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button25.GiveFeedback
        On Error Resume Next
        ' HasFlag tests a single bit, so holding Left and Right together still passes and the
        ' custom cursor is applied.
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' DragDropEffects.All is Copy Or Move Or Scroll, so it contains the Move bit and gives the
        ' dragcursor cursor.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' A zero effect means the target under the pointer has left e.Effect at None in its
            ' drag events.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Every handler in this group repeats these exact steps. A change to the cursor rules has to
    ''' be made in each one to keep all the buttons alike.
    ''' </summary>
    Private Sub button26_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button26.GiveFeedback
        On Error Resume Next
        ' A drag begun with only the right button pressed ends here on every feedback event, so it
        ' keeps the framework's default cursors throughout.
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' Branch order matters only for the Else. None (0) can never pass this mask test, so
        ' swapping the first two tests would give the same results.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Link alone (4) fails the mask (4 And 2 = 0) and is not None, so it lands here.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Called for button27 many times during a single drag, once per feedback event, so it does
    ''' nothing beyond choosing a cursor.
    ''' </summary>
    Private Sub button27_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button27.GiveFeedback
        ' Because errors are suppressed, a failing assignment to Cursor.Current is skipped rather
        ' than ending the drag with an exception.
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' A target offering Copy Or Move Or Link (7) gives 7 And 2 = 2, so dragcursor is used.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' The arrow is chosen for every non-zero effect that lacks the Move bit.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' For button28, the chosen cursor depends only on the live left-button state and on e.Effect,
    ''' never on which button started the drag.
    ''' </summary>
    Private Sub button28_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button28.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' Each feedback event brings new event arguments, so this setting covers the current event
        ' only, and the next event runs the whole decision again.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' Cursors.No is the standard no-entry cursor, showing the user that the target under
            ' the pointer reports no drop effect.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button29_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button29.GiveFeedback
        On Error Resume Next
        ' Comparing HasFlag with False is the same as Not HasFlag, so the handler goes on only
        ' while the left button is down.
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' This handler only reads the dragcursor field. Whatever cursor it holds at that
            ' moment is what the user sees over a target reporting Move.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Copy Or Link (5) gives 5 And 2 = 0, and 5 is not None, so the arrow is shown.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' For button30, the cursor follows the effect reported by whatever target is under the pointer
    ''' at each feedback event.
    ''' </summary>
    Private Sub button30_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button30.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' The parentheses are needed because = binds tighter than And in Visual Basic. Without
        ' them, Move = Move would be compared first and the effect would then be combined with the
        ' Boolean result.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' For a non-zero effect without the Move bit, the handler still sets the cursor
            ' explicitly, because default cursors were switched off above.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Handles button31's drag feedback with the same left-button guard and three-way cursor
    ''' choice.
    ''' </summary>
    Private Sub button31_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button31.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Scroll alone (&H80000000) gives 0 under the mask and is not None, so it reaches this
            ' branch.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Bound to button32 through Handles. Without a handler, the button's drags would show only the
    ''' framework's standard cursors.
    ''' </summary>
    Private Sub button32_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button32.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' None is tested by equality rather than by a mask, because its value is zero and any
            ' value And zero is always zero.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button33_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button33.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' Move Or Link (6) gives 6 And 2 = 2, so the dragcursor cursor appears here too.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button34_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button34.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' UseDefaultCursors stays True when the method exits early above. Only this line turns it
        ' off.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button35_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button35.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        ' The drop target decides e.Effect and this handler only reads it, so a target reporting
        ' Move for button35's drag gets the dragcursor cursor.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button36_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button36.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' The no-entry cursor is set here only while the left button is held. After the early
            ' exit above, the framework picks its own cursor for a refused drop.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button37_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button37.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' Assigning Cursor.Current changes the pointer at once, while the drag is still under
            ' way.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button38_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button38.GiveFeedback
        On Error Resume Next
        ' Here too, with the left button released, default cursors stay on and the branches below
        ' are skipped.
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button39_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button39.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' Copy Or Move (3) for button39 passes the mask, so the dragcursor field wins over the
            ' arrow even though Copy is also offered.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button40_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button40.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' The order cannot be reversed: assigning Cursor.Current first and then clearing
        ' UseDefaultCursors would still let the framework replace the cursor only if the flag were
        ' read after the handler, which is why the flag is set first.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button41_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button41.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' Here e.Effect is exactly 0. No mix of bits that includes Copy, Move, Link or Scroll
            ' can reach this line.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button42_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button42.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' button42 falls back to the arrow for Copy, Link and Scroll effects alike.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button43_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button43.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' The mask keeps only bit 2 of e.Effect, so every other bit is ignored when choosing
            ' dragcursor.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button44_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button44.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' Set on each feedback event for button44, because the framework does not carry the value
        ' over between events.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button45_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button45.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Copy alone (1) reaches the arrow here, since 1 And 2 = 0 and 1 is not zero.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button46_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button46.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' Same Move rule as every other handler. Effects 2, 3, 6 and 7 all lead to the
            ' dragcursor field.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button47_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button47.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' Shown for button47 while the pointer is over a target that reports no allowed
            ' effect.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button48_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button48.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' A drag from button48 over a target that reports only Copy or only Link ends up at
            ' the arrow below, not at this cursor.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button49_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button49.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' When e.Effect includes Move, the cursor is taken from the same dragcursor field as
            ' for every other button.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button50_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button50.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Link Or Scroll lacks bit 2 and is non-zero, so it lands on the arrow.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button51_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button51.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' Move on its own (2) gives 2 And 2 = 2, the simplest case that selects dragcursor.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button52_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button52.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' For button52, the Move test runs before the None test, so mixed effects with Move
            ' never reach the later branches.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button53_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button53.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Reached for every non-zero effect lacking Move, so a drag from button53 never hides
            ' the pointer.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button54_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button54.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' For button54, as elsewhere, the mask result is compared with Move itself rather than
            ' tested for non-zero, which gives the same answer for this single-bit flag.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button55_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button55.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' A target reporting zero effect shows the no-entry cursor for a drag from button55.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button56_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button56.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            ' Falls back to the arrow rather than to the framework's drag cursors, because
            ' UseDefaultCursors is already False at this point.
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button57_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button57.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' The dragcursor field serves all 37 buttons, so changing it changes the Move cursor
            ' for every one of them.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button58_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button58.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        ' For button58, setting this flag is what lets the three branches below take effect.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub button59_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button59.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' Move with any extra bits, such as Move Or Scroll, still passes this test and shows
            ' dragcursor.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The last handler in the group, bound to button60. It follows the same steps as the others:
    ''' left-button guard, disabling default cursors, then the Move, None or arrow choice.
    ''' </summary>
    Private Sub button60_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button60.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(MouseButtons.Left) = False Then
            Exit Sub
        End If
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' Shown only while the left button is held and the target under the pointer reports an
            ' effect of zero.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
