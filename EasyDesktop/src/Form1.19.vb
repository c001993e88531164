' Prepares the button context menu and supplies drag cursors for the form's 23 buttons. When the
' menu opens, the handler turns currentpage and editwhichbutton into a page file path and a flat
' index into the shared icons, menutitle and menuhide arrays. It then sets check marks, enabled
' states and one caption from that entry and from the button's commandline value, which it reads
' out of the page file. Both currentpage and editwhichbutton must already name the shown page and
' the clicked button before the menu opens, and the handler leaves currentitem set to the computed
' index. The GiveFeedback handlers, one per button and identical in body, swap the system drag
' cursors for dragcursor, Cursors.No or the default while a left-button drag is under way.
#Region "Imports"
Imports System
Imports System.IO
Imports System.Drawing
Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.Management
Imports DevExpress.LookAndFeel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.Instrumentation
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraEditors
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports System.Timers
Imports Nini.Ini
Imports Nini.Config
Imports System.Xml.XPath
Imports bcTrialVersion.Net.bcTrialWare
Imports DevExpress.LookAndFeel.DefaultLookAndFeel
Imports DevComponents
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Themes
Imports DevExpress.Utils
Imports System.Drawing.Drawing2D
Imports Telerik.WinControls.UI.Docking
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Telerik.WinControls.UI.Localization
Imports FT.TouchScreenKeyboard
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.Security.Principal
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars.Docking
Imports System.Data.OleDb
#End Region
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Runs under On Error Resume Next, so a statement that fails is skipped and the menu items it
    ''' would have set keep whatever state they already had.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ' Cancelling only keeps the menu closed; the handler does not return here, so every step
        ' below still runs and updates the menu items.
        If locked = 1 Then e.Cancel = True

        On Error Resume Next
        Dim file As String
        ' Pages 1 to 18 map to page1.dat through page18.dat under mainpath; for any other
        ' currentpage, file is never assigned and the profile read below gets no file name.
        If currentpage = 1 Then file = mainpath + "\page1.dat"
        If currentpage = 2 Then file = mainpath + "\page2.dat"
        If currentpage = 3 Then file = mainpath + "\page3.dat"
        If currentpage = 4 Then file = mainpath + "\page4.dat"
        If currentpage = 5 Then file = mainpath + "\page5.dat"
        If currentpage = 6 Then file = mainpath + "\page6.dat"
        If currentpage = 7 Then file = mainpath + "\page7.dat"
        If currentpage = 8 Then file = mainpath + "\page8.dat"
        If currentpage = 9 Then file = mainpath + "\page9.dat"
        If currentpage = 10 Then file = mainpath + "\page10.dat"
        If currentpage = 11 Then file = mainpath + "\page11.dat"
        If currentpage = 12 Then file = mainpath + "\page12.dat"
        If currentpage = 13 Then file = mainpath + "\page13.dat"
        If currentpage = 14 Then file = mainpath + "\page14.dat"
        If currentpage = 15 Then file = mainpath + "\page15.dat"
        If currentpage = 16 Then file = mainpath + "\page16.dat"
        If currentpage = 17 Then file = mainpath + "\page17.dat"
        If currentpage = 18 Then file = mainpath + "\page18.dat"

        Dim base As Integer

        ' base is (currentpage - 1) * 72, so page 3 gives 144 and page 18 gives 1224; any page
        ' outside 1 to 18 leaves base at 0.
        If currentpage = 1 Then base = 0
        If currentpage = 2 Then base = 72
        If currentpage = 3 Then base = 144
        If currentpage = 4 Then base = 216
        If currentpage = 5 Then base = 288
        If currentpage = 6 Then base = 360
        If currentpage = 7 Then base = 432
        If currentpage = 8 Then base = 504
        If currentpage = 9 Then base = 576
        If currentpage = 10 Then base = 648
        If currentpage = 11 Then base = 720
        If currentpage = 12 Then base = 792
        If currentpage = 13 Then base = 864
        If currentpage = 14 Then base = 936
        If currentpage = 15 Then base = 1008
        If currentpage = 16 Then base = 1080
        If currentpage = 17 Then base = 1152
        If currentpage = 18 Then base = 1224

        ' Page-relative button number plus the page offset gives the flat array index, e.g. page 3
        ' with editwhichbutton 5 gives 144 + 5 = 149, and page 18 with editwhichbutton 72 gives
        ' 1296, the value tested at the end.
        currentitem = editwhichbutton + base

        ' Val reads the leading number of the stored text, so an empty or non-numeric entry counts
        ' as 0 and checks ToolStripMenuItem9. A code from 0 to 22 leaves exactly one item checked,
        ' and any other code clears all of them.
        If Val(icons(currentitem)) = 0 Then ToolStripMenuItem9.Checked = True Else ToolStripMenuItem9.Checked = False

        ' The number in an item's name is not its icon code: codes 1 to 5 use named items, 6 to 10
        ' map to ToolStripMenuItem4 to 8, and 11 to 22 map to ToolStripMenuItem10 to 21.
        If Val(icons(currentitem)) = 1 Then FolderToolStripMenuItem.Checked = True Else FolderToolStripMenuItem.Checked = False
        If Val(icons(currentitem)) = 2 Then GLobeToolStripMenuItem.Checked = True Else GLobeToolStripMenuItem.Checked = False
        If Val(icons(currentitem)) = 3 Then EmailToolStripMenuItem.Checked = True Else EmailToolStripMenuItem.Checked = False
        If Val(icons(currentitem)) = 4 Then StarToolStripMenuItem.Checked = True Else StarToolStripMenuItem.Checked = False
        If Val(icons(currentitem)) = 5 Then ApplicationToolStripMenuItem.Checked = True Else ApplicationToolStripMenuItem.Checked = False
        If Val(icons(currentitem)) = 6 Then ToolStripMenuItem4.Checked = True Else ToolStripMenuItem4.Checked = False
        If Val(icons(currentitem)) = 7 Then ToolStripMenuItem5.Checked = True Else ToolStripMenuItem5.Checked = False
        If Val(icons(currentitem)) = 8 Then ToolStripMenuItem6.Checked = True Else ToolStripMenuItem6.Checked = False
        If Val(icons(currentitem)) = 9 Then ToolStripMenuItem7.Checked = True Else ToolStripMenuItem7.Checked = False
        If Val(icons(currentitem)) = 10 Then ToolStripMenuItem8.Checked = True Else ToolStripMenuItem8.Checked = False
        If Val(icons(currentitem)) = 11 Then ToolStripMenuItem10.Checked = True Else ToolStripMenuItem10.Checked = False
        If Val(icons(currentitem)) = 12 Then ToolStripMenuItem11.Checked = True Else ToolStripMenuItem11.Checked = False
        If Val(icons(currentitem)) = 13 Then ToolStripMenuItem12.Checked = True Else ToolStripMenuItem12.Checked = False
        If Val(icons(currentitem)) = 14 Then ToolStripMenuItem13.Checked = True Else ToolStripMenuItem13.Checked = False
        If Val(icons(currentitem)) = 15 Then ToolStripMenuItem14.Checked = True Else ToolStripMenuItem14.Checked = False
        If Val(icons(currentitem)) = 16 Then ToolStripMenuItem15.Checked = True Else ToolStripMenuItem15.Checked = False
        If Val(icons(currentitem)) = 17 Then ToolStripMenuItem16.Checked = True Else ToolStripMenuItem16.Checked = False
        If Val(icons(currentitem)) = 18 Then ToolStripMenuItem17.Checked = True Else ToolStripMenuItem17.Checked = False
        If Val(icons(currentitem)) = 19 Then ToolStripMenuItem18.Checked = True Else ToolStripMenuItem18.Checked = False
        If Val(icons(currentitem)) = 20 Then ToolStripMenuItem19.Checked = True Else ToolStripMenuItem19.Checked = False
        If Val(icons(currentitem)) = 21 Then ToolStripMenuItem20.Checked = True Else ToolStripMenuItem20.Checked = False
        If Val(icons(currentitem)) = 22 Then ToolStripMenuItem21.Checked = True Else ToolStripMenuItem21.Checked = False

        Dim d As String
        ' Space fills a 1024-character buffer for GetPrivateProfileString to write into; only the
        ' first cd characters, the count the call returns, hold the value.
        d = Space(1024)
        ' An entry with no title disables ToolStripMenuItem3.
        If menutitle(currentitem) = "" Then ToolStripMenuItem3.Enabled = False Else ToolStripMenuItem3.Enabled = True

        Dim cd As Object
        ' The section name is the page-relative button number formatted with "#", so button 5
        ' reads section "5" of the current page's file, not the flat index; the key is commandline
        ' and the default is empty.
        cd = GetPrivateProfileString(Format(editwhichbutton, "#"), "commandline", "", d, 1024, file)

        ' Enabled first so that any single condition on the next line can switch it off.
        FilePropertiesToolStripMenuItem.Enabled = True
        ' File properties are off when the entry has no title, the command is under 3 characters,
        ' it is explorer.exe in any letter case, or the buffer starts with mailto: or http. For
        ' example "ab" or "mailto:x" disables it, while "C:\Tools\app.exe" leaves it on.
        If menutitle(currentitem) = "" Or Len(Strings.Left(d, cd)) < 3 Or LCase(Strings.Left(d, 7)) = "mailto:" Or LCase(Strings.Left(d, 4)) = "http" Or LCase(Strings.Left(d, cd)) = "explorer.exe" Then FilePropertiesToolStripMenuItem.Enabled = False
        ' The caption offers the opposite of the stored state: only menuhide equal to "yes" shows
        ' "Show Button", and every other value shows "Hide Button".
        If menuhide(currentitem) = "yes" Then HideButtonItem.Text = ("Show Button") Else HideButtonItem.Text = ("Hide Button")

        ' Alphabetize needs this entry and the next one to both have titles, and is off at index
        ' 1296, the last slot of page 18.
        If currentitem = 1296 Or menutitle(currentitem) = "" Or menutitle(currentitem + 1) = "" Then
            AlphabetizeMenuItem20.Enabled = False
        Else
            AlphabetizeMenuItem20.Enabled = True
        End If
        ' Insert is off only at index 1296 and on for every other index, whatever the titles are.
        If currentitem = 1296 Then
            InsertButtonToolStripMenuItem.Enabled = False
        Else
            InsertButtonToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the drag cursor while button1 is the drag source; the other 22 handlers below repeat
    ''' this body for their own buttons.
    ''' </summary>
    Private Sub button1_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button1.GiveFeedback
        On Error Resume Next
        ' With the left button up the handler returns early, and UseDefaultCursors keeps its
        ' default of True, so the system cursors stay in use.
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
        End If
        ' Without this, the system would replace the cursor set below with its own drag cursor.
        e.UseDefaultCursors = False
        ' A Move effect shows dragcursor, no effect shows Cursors.No, and any other effect, such
        ' as Copy or Link alone, the default cursor.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' The test masks only the Move bit, so an effect of Copy Or Move also shows
            ' dragcursor. The same form-level cursor is shared by all 23 handlers.
            Cursor.Current = dragcursor
        ElseIf e.Effect = DragDropEffects.None Then
            ' None is 0 and can never pass the masked Move test above, so this branch is reached
            ' only when no drop is allowed.
            Cursor.Current = Cursors.No
        Else
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same cursor rules as button1: dragcursor for Move, Cursors.No for None, the default
    ''' otherwise, and only during a left-button drag.
    ''' </summary>
    Private Sub button2_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button2.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Body matches button1's handler, so any change to the drag cursor rules must be made in all
    ''' 23 handlers to keep the buttons consistent.
    ''' </summary>
    Private Sub button3_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button3.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Handles drag feedback when button4 is the source, under the same rules as button1.
    ''' </summary>
    Private Sub button4_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button4.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button5; a right-button drag returns at the HasFlag test and keeps the system cursors.
    ''' </summary>
    Private Sub button5_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button5.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button6; an effect of Move Or Link still shows dragcursor, because only the Move bit is
    ''' tested.
    ''' </summary>
    Private Sub button6_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button6.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button7, following button1's rules unchanged.
    ''' </summary>
    Private Sub button7_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button7.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button8; errors are skipped under On Error Resume Next, so a failed cursor assignment
    ''' leaves the previous cursor showing.
    ''' </summary>
    Private Sub button8_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button8.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button9, identical to button1's handler.
    ''' </summary>
    Private Sub button9_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button9.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button10; the Move, None and fallback branches match button1's.
    ''' </summary>
    Private Sub button10_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button10.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button11, under the same left-button and effect rules as button1.
    ''' </summary>
    Private Sub button11_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button11.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button12; with Copy alone as the effect, the default cursor is shown.
    ''' </summary>
    Private Sub button12_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button12.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button13, matching button1's handler.
    ''' </summary>
    Private Sub button13_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button13.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button14; Cursors.No appears only when the effect is exactly None.
    ''' </summary>
    Private Sub button14_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button14.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button15, identical to the handlers above.
    ''' </summary>
    Private Sub button15_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button15.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button16; it shares dragcursor with every other button's handler.
    ''' </summary>
    Private Sub button16_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button16.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button17, following button1's rules.
    ''' </summary>
    Private Sub button17_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button17.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button18; the early return applies whenever the left button is not held.
    ''' </summary>
    Private Sub button18_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button18.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button19, identical in body to button1's.
    ''' </summary>
    Private Sub button19_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button19.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button20; the same three-way cursor choice as button1.
    ''' </summary>
    Private Sub button20_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button20.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button21, with no differences from button1's handler.
    ''' </summary>
    Private Sub button21_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button21.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' For button22; an effect of Copy Or Move shows dragcursor, as with the other buttons.
    ''' </summary>
    Private Sub button22_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button22.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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

    ''' <summary>
    ''' Drag feedback for button23, the last of the 23 identical handlers.
    ''' </summary>
    Private Sub button23_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles button23.GiveFeedback
        On Error Resume Next
        If Control.MouseButtons.HasFlag(Windows.Forms.MouseButtons.Left) = False Then
            Return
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


End Class
