' Turns a set of numbered controls into drag sources and drop targets. The MouseDown handlers for
' controls 20 to 26 call buttondown with the control's number. Unless the right button was
' pressed, each then starts a Move drag whose text payload is that number plus 72 for each page
' past the first, read from the shared currentpage field. The DragEnter handlers, for controls
' numbered between 24 and 71, accept plain text with a Move effect, so a number dragged from one
' control can be dropped on another. They also accept items dragged from the Windows shell. Every
' handler runs under On Error Resume Next, so a failing statement is skipped rather than raised.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing


Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below bind button24's DragEnter and MouseDown
    ''' events. Without it those handler declarations would not compile.
    ''' </summary>
    Friend WithEvents button24 As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' Declared WithEvents so that button23_MouseDown can attach to it through its Handles clause.
    ''' </summary>
    Friend WithEvents button23 As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' Declared WithEvents so that button22_MouseDown can attach to it through its Handles clause.
    ''' </summary>
    Friend WithEvents button22 As DevComponents.DotNetBar.PanelEx

    ''' <summary>
    ''' Runs when a drag first enters button24 and sets e.Effect, which decides the cursor and
    ''' whether a drop is allowed. Text is tested before the shell format. An item offering both
    ''' therefore gets Move rather than the source's allowed effects. If neither format is present,
    ''' the handler leaves e.Effect as it found it.
    ''' </summary>
    Private Sub button24_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button24.DragEnter
        ' Any exception from GetDataPresent or from setting Effect moves on to the next statement
        ' instead of surfacing during the drag.
        On Error Resume Next
        ' The MouseDown handlers in this class pass a String to DoDragDrop, which is offered as
        ' text. So a slot number dragged from another control passes this test.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            ' Move is the only effect the MouseDown handlers here offer. Choosing it keeps the
            ' drop inside what such a source allows.
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            ' "Shell IDList Array" is the clipboard format the Windows shell uses for items
            ' dragged from Explorer. Copying AllowedEffect accepts whatever combination of copy,
            ' move or link the shell offers.
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Same acceptance rule as button24: text gets Move, shell items get the source's allowed
    ''' effects, and anything else is left alone. button25 is also a drag source through
    ''' button25_MouseDown further down.
    ''' </summary>
    Private Sub button25_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button25.DragEnter
        On Error Resume Next
        ' The text test comes first, so a drag from button20 through button26 is treated as a move
        ' here.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button26, which is also a drag source in button26_MouseDown. This means
    ''' a drag started on it passes back over its own DragEnter.
    ''' </summary>
    Private Sub button26_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button26.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Accepts the same two formats for button27. Only the test at the top of each branch differs
    ''' between text and shell drags.
    ''' </summary>
    Private Sub button27_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button27.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            ' For shell drags the effect is taken from the source as is, so it may combine several
            ' DragDropEffects flags.
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button28. It has the same format order and effects as the handlers above
    ''' it.
    ''' </summary>
    Private Sub button28_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button28.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button29. A text drag whose source offers no Move still has Move set
    ''' here; whether the drop then proceeds is up to the drag source.
    ''' </summary>
    Private Sub button29_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button29.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button30. It uses the text-first, shell-second rule.
    ''' </summary>
    Private Sub button30_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button30.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button31. Any data that is neither text nor a shell item list falls
    ''' through both tests.
    ''' </summary>
    Private Sub button31_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button31.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button32. It follows the same two-branch rule.
    ''' </summary>
    Private Sub button32_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button32.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button33.
    ''' </summary>
    Private Sub button33_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button33.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button34.
    ''' </summary>
    Private Sub button34_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button34.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button35.
    ''' </summary>
    Private Sub button35_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button35.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button36.
    ''' </summary>
    Private Sub button36_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button36.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button37.
    ''' </summary>
    Private Sub button37_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button37.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button38.
    ''' </summary>
    Private Sub button38_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button38.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button39.
    ''' </summary>
    Private Sub button39_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button39.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button40.
    ''' </summary>
    Private Sub button40_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button40.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button41.
    ''' </summary>
    Private Sub button41_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button41.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button42.
    ''' </summary>
    Private Sub button42_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button42.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button43.
    ''' </summary>
    Private Sub button43_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button43.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button44. Numbering resumes at 46 in the next handler.
    ''' </summary>
    Private Sub button44_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button44.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button46. It uses the same text-then-shell rule as its neighbours.
    ''' </summary>
    Private Sub button46_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button46.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button47.
    ''' </summary>
    Private Sub button47_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button47.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button48.
    ''' </summary>
    Private Sub button48_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button48.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button49.
    ''' </summary>
    Private Sub button49_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button49.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button50.
    ''' </summary>
    Private Sub button50_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button50.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button51.
    ''' </summary>
    Private Sub button51_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button51.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button52.
    ''' </summary>
    Private Sub button52_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button52.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button53.
    ''' </summary>
    Private Sub button53_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button53.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button54.
    ''' </summary>
    Private Sub button54_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button54.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button55.
    ''' </summary>
    Private Sub button55_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button55.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button56.
    ''' </summary>
    Private Sub button56_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button56.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button57.
    ''' </summary>
    Private Sub button57_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button57.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button58.
    ''' </summary>
    Private Sub button58_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button58.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button59.
    ''' </summary>
    Private Sub button59_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button59.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button60.
    ''' </summary>
    Private Sub button60_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button60.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button61.
    ''' </summary>
    Private Sub button61_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button61.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button62.
    ''' </summary>
    Private Sub button62_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button62.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button63.
    ''' </summary>
    Private Sub button63_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button63.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button64.
    ''' </summary>
    Private Sub button64_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button64.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button65.
    ''' </summary>
    Private Sub button65_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button65.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button66.
    ''' </summary>
    Private Sub button66_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button66.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button67.
    ''' </summary>
    Private Sub button67_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button67.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button68.
    ''' </summary>
    Private Sub button68_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button68.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button69.
    ''' </summary>
    Private Sub button69_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button69.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button70.
    ''' </summary>
    Private Sub button70_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button70.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub
    ''' <summary>
    ''' Drop acceptance for button71, the highest-numbered control handled here. Like every handler
    ''' above, a text drag gets Move and a shell drag gets the source's allowed effects.
    ''' </summary>
    Private Sub button71_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles button71.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Move
        ElseIf e.Data.GetDataPresent("Shell IDList Array") Then
            e.Effect = e.AllowedEffect
        End If
    End Sub

    
#Region "Mouse Button events"

    ''' <summary>
    ''' Starts a drag from control 20. The payload is the control's number shifted into the current
    ''' page's range. For example, with currentpage = 4 the offset is 216, so the payload is "236".
    ''' On page 18 it would be "1244".
    ''' </summary>
    Private Sub button20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button20.MouseDown
        ' If buttondown or anything after it throws, execution continues with the next statement.
        ' The drag can therefore still start after a failure.
        On Error Resume Next
        ' Called with the fixed slot number before the button is checked. It runs for left, right
        ' and any other button alike.
        buttondown(20)
        ' Processes pending window messages before DoDragDrop enters its blocking drag loop. Until
        ' that loop returns, no further messages reach this handler.
        Application.DoEvents()
        ' A right press stops here, after buttondown but before any drag begins.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        ' An Integer starts at 0. So a currentpage outside 1 to 18 gives no offset and behaves
        ' like page 1.
        Dim incremental As Integer
        ' Each page spans 72 numbers, so the offset is 72 × (currentpage − 1). For example, page
        ' 10 gives 648.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        ' Page 18 is the highest page with an offset: 72 × 17 = 1224.
        If currentpage = 18 Then incremental = 1224
        ' The "#" format writes the integer as plain digits with no separators. Because the slot
        ' number is at least 20, the string is never empty. DoDragDrop blocks until the drop or
        ' cancel, and its returned effect is not used.
        button20.DoDragDrop(Format(20 + incremental, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button21_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button21.MouseDoubleClick

    End Sub
    ''' <summary>
    ''' Same drag start as button20 but for slot 21. For example, currentpage = 2 gives 21 + 72,
    ''' sent as "93".
    ''' </summary>
    Private Sub button21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button21.MouseDown
        On Error Resume Next
        ' Must stay before the right-button exit so that every press on control 21 reaches
        ' buttondown.
        buttondown(21)
        Application.DoEvents()
        ' Right presses end here, so only non-right buttons start a drag from control 21.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        ' Left at 0 when currentpage matches none of the tests below.
        Dim incremental As Integer
        ' The table repeats button20's page offsets: 72 added per page after the first.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' Sends "21" on page 1 and "1245" on page 18. The payload is offered with Move only, which
        ' the DragEnter handlers above accept as text.
        button21.DoDragDrop(Format(21 + incremental, "#"), DragDropEffects.Move)
    End Sub
    Private Sub button21_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles button21.MouseEnter

    End Sub
    ''' <summary>
    ''' When the pointer leaves control 21, buttonup receives the same slot number that
    ''' button21_MouseDown passes to buttondown.
    ''' </summary>
    Private Sub button21_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles button21.MouseLeave
        On Error Resume Next
        ' Errors from buttonup are ignored because of the On Error Resume Next above.
        buttonup(21)

    End Sub
    ''' <summary>
    ''' Drag start for slot 22 on the button22 panel declared at the top of this class. For example,
    ''' with currentpage = 5 the offset 288 gives payload "310".
    ''' </summary>
    Private Sub button22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button22.MouseDown
        On Error Resume Next
        ' Runs for every mouse button, including right, before the drag checks.
        buttondown(22)
        Application.DoEvents()
        ' A right press still reaches buttondown but never starts a drag.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim incremental As Integer
        ' The offsets follow 72 × (page − 1): page 1 gives 0 and page 7 gives 432.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' The string is built from 22 plus the page offset. Page 12 gives 22 + 792 = 814, sent as
        ' "814".
        button22.DoDragDrop(Format(22 + incremental, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Drag start for slot 23, the button23 panel declared above. For example, page 9 adds 576,
    ''' giving "599".
    ''' </summary>
    Private Sub button23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button23.MouseDown
        On Error Resume Next
        ' The slot number is passed before any page arithmetic, so buttondown always receives 23
        ' whatever the page.
        buttondown(23)
        Application.DoEvents()
        ' As in the other MouseDown handlers, right presses stop after buttondown.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim incremental As Integer
        ' Page offsets again step by 72. Only pages 1 to 18 are matched, and any other page keeps
        ' the 0 default.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' On page 15 this sends 23 + 1008 = 1031 as "1031".
        button23.DoDragDrop(Format(23 + incremental, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Drag start for slot 24. button24 is both a drag source here and a drop target in
    ''' button24_DragEnter, so a drag from it is accepted over its own surface. Page 3 gives 24 +
    ''' 144 = "168".
    ''' </summary>
    Private Sub button24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button24.MouseDown
        On Error Resume Next
        ' buttondown runs before the drag, with slot 24.
        buttondown(24)
        Application.DoEvents()
        ' Right presses end before the offset is computed.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim incremental As Integer
        ' The offset for page n is 72 × (n − 1). Page 16 gives 1080.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' Page 1 sends "24" and page 18 sends "1248". The text format of this payload is what
        ' button24_DragEnter tests for.
        button24.DoDragDrop(Format(24 + incremental, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Drag start for slot 25, which also has a DragEnter handler above. For example, page 6 gives
    ''' 25 + 360 = "385".
    ''' </summary>
    Private Sub button25_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button25.MouseDown
        On Error Resume Next
        ' buttondown is called with slot 25 for every press.
        buttondown(25)
        Application.DoEvents()
        ' A right press stops here without starting a drag.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim incremental As Integer
        ' The same 18-page table of 72-step offsets as the other MouseDown handlers.
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' Page 13 sends 25 + 864 as "889".
        button25.DoDragDrop(Format(25 + incremental, "#"), DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Drag start for slot 26, the last MouseDown handler here. For example, page 8 gives 26 + 504
    ''' = "530", and page 18 gives "1250", the largest payload these handlers produce.
    ''' </summary>
    Private Sub button26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles button26.MouseDown
        On Error Resume Next
        ' buttondown is called with slot 26 before the right-button test.
        buttondown(26)
        Application.DoEvents()
        ' Right presses exit without a drag, as in every MouseDown handler in this region.
        If e.Button = Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim incremental As Integer
        ' If currentpage is outside 1 to 18, the offset stays 0 and the payload is just "26".
        If currentpage = 1 Then incremental = 0
        If currentpage = 2 Then incremental = 72
        If currentpage = 3 Then incremental = 144
        If currentpage = 4 Then incremental = 216
        If currentpage = 5 Then incremental = 288
        If currentpage = 6 Then incremental = 360
        If currentpage = 7 Then incremental = 432
        If currentpage = 8 Then incremental = 504
        If currentpage = 9 Then incremental = 576
        If currentpage = 10 Then incremental = 648
        If currentpage = 11 Then incremental = 720
        If currentpage = 12 Then incremental = 792
        If currentpage = 13 Then incremental = 864
        If currentpage = 14 Then incremental = 936
        If currentpage = 15 Then incremental = 1008
        If currentpage = 16 Then incremental = 1080
        If currentpage = 17 Then incremental = 1152
        If currentpage = 18 Then incremental = 1224
        ' The payload goes out as text with only Move allowed. DoDragDrop does not return until
        ' the drop completes or is cancelled.
        button26.DoDragDrop(Format(26 + incremental, "#"), DragDropEffects.Move)
    End Sub
#End Region
End Class
