' Turns key presses on the launcher form into window restoring, page changes and keyboard launches
' of menu entries. A page change updates the shared currentpage counter and then calls that page
' button's click handler directly, so keyboard and mouse paging run the same code. A keyboard
' launch takes two presses. A digit from 1 to 4 sets keyboardlaunchcolumn, puts letters A to R on
' that column's 18 buttons and restarts Timer1. A letter pressed while Timer1 is still enabled is
' then combined with the page and column into a slot number in the menutitle numbering, stored in
' launchwhat and handed to launch. Each page spans 72 slots, laid out as four columns of 18.
Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Extra Functions"

    ''' <summary>
    ''' Handles every keyboard shortcut of the launcher. The minus key restores the window, Home
    ''' jumps to page 1, and PageUp/Right and PageDown/Left step through pages 1 to 18 with
    ''' wrap-around. Digits 1 to 4 put letters on one column, and a following letter A to R launches
    ''' an entry.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        ' With this in effect, a statement that raises an error is skipped and the handler carries
        ' on with the next one, so no key press throws out of the event. Later statements can
        ' therefore run with values that were never assigned.
        On Error Resume Next

        ' The minus key takes the window out of the maximized or minimized state and puts its
        ' top-left corner at 50,50. Exit Sub keeps the key from reaching any later branch.
        If e.KeyCode = Keys.OemMinus Then
            Me.WindowState = FormWindowState.Normal
            Me.Left = 50
            Me.Top = 50
            Exit Sub
        End If

        If e.KeyCode = Keys.Home Then
            currentpage = 1
            ' Page 1's handler is ButtonItem4_Click. Pages 2 to 9 use ButtonItem5 to ButtonItem12,
            ' and pages 10 to 18 use ButtonPage10 to ButtonPage18, so "page plus 3" names the
            ' button only up to page 9. currentpage is always set before the handler is called.
            ButtonItem4_Click(vbNull, Nothing)
            Exit Sub
        End If

        ' PageUp and Right move forward one page. Each branch sets currentpage to the new page and
        ' then calls the click handler of that page. If currentpage is outside 1 to 18, no branch
        ' matches, so the key changes nothing but still ends the handler.
        If e.KeyCode = Keys.Prior Or e.KeyCode = Keys.Right Then
            On Error Resume Next
            If currentpage = 1 Then
                currentpage = 2
                ButtonItem5_Click(vbNull, Nothing)
            ElseIf currentpage = 2 Then
                currentpage = 3
                ButtonItem6_Click(vbNull, Nothing)
            ElseIf currentpage = 3 Then
                currentpage = 4
                ButtonItem7_Click(vbNull, Nothing)
            ElseIf currentpage = 4 Then
                currentpage = 5
                ButtonItem8_Click(vbNull, Nothing)
            ElseIf currentpage = 5 Then
                currentpage = 6
                ButtonItem9_Click(vbNull, Nothing)
            ElseIf currentpage = 6 Then
                currentpage = 7
                ButtonItem10_Click(vbNull, Nothing)
            ElseIf currentpage = 7 Then
                currentpage = 8
                ButtonItem11_Click(vbNull, Nothing)
            ElseIf currentpage = 8 Then
                currentpage = 9
                ButtonItem12_Click(vbNull, Nothing)
            ElseIf currentpage = 9 Then
                currentpage = 10
                ButtonPage10_Click(vbNull, Nothing)
            ElseIf currentpage = 10 Then
                currentpage = 11
                ButtonPage11_Click(vbNull, Nothing)
            ElseIf currentpage = 11 Then
                currentpage = 12
                ButtonPage12_Click(vbNull, Nothing)
            ElseIf currentpage = 12 Then
                currentpage = 13
                ButtonPage13_Click(vbNull, Nothing)
            ElseIf currentpage = 13 Then
                currentpage = 14
                ButtonPage14_Click(vbNull, Nothing)
            ElseIf currentpage = 14 Then
                currentpage = 15
                ButtonPage15_Click(vbNull, Nothing)
            ElseIf currentpage = 15 Then
                currentpage = 16
                ButtonPage16_Click(vbNull, Nothing)
            ElseIf currentpage = 16 Then
                currentpage = 17
                ButtonPage17_Click(vbNull, Nothing)
            ElseIf currentpage = 17 Then
                currentpage = 18
                ButtonPage18_Click(vbNull, Nothing)
            ElseIf currentpage = 18 Then
                ' Wrap-around: from the last page, 18, the next page is 1.
                currentpage = 1
                ButtonItem4_Click(vbNull, Nothing)
            End If
            ' Leaving here keeps paging keys away from the launch logic below, which would
            ' otherwise also inspect them.
            Exit Sub
        End If

        ' PageDown and Left step back one page, mirroring the forward table branch for branch.
        If e.KeyCode = Keys.Next Or e.KeyCode = Keys.Left Then
            On Error Resume Next
            If currentpage = 1 Then
                ' Wrap-around the other way: from page 1 the previous page is 18.
                currentpage = 18
                ButtonPage18_Click(vbNull, Nothing)
            ElseIf currentpage = 2 Then
                currentpage = 1
                ButtonItem4_Click(vbNull, Nothing)
            ElseIf currentpage = 3 Then
                currentpage = 2
                ButtonItem5_Click(vbNull, Nothing)
            ElseIf currentpage = 4 Then
                currentpage = 3
                ButtonItem6_Click(vbNull, Nothing)
            ElseIf currentpage = 5 Then
                currentpage = 4
                ButtonItem7_Click(vbNull, Nothing)
            ElseIf currentpage = 6 Then
                currentpage = 5
                ButtonItem8_Click(vbNull, Nothing)
            ElseIf currentpage = 7 Then
                currentpage = 6
                ButtonItem9_Click(vbNull, Nothing)
            ElseIf currentpage = 8 Then
                currentpage = 7
                ButtonItem10_Click(vbNull, Nothing)
            ElseIf currentpage = 9 Then
                currentpage = 8
                ButtonItem11_Click(vbNull, Nothing)
            ElseIf currentpage = 10 Then
                currentpage = 9
                ButtonItem12_Click(vbNull, Nothing)
            ElseIf currentpage = 11 Then
                currentpage = 10
                ButtonPage10_Click(vbNull, Nothing)
            ElseIf currentpage = 12 Then
                currentpage = 11
                ButtonPage11_Click(vbNull, Nothing)
            ElseIf currentpage = 13 Then
                currentpage = 12
                ButtonPage12_Click(vbNull, Nothing)
            ElseIf currentpage = 14 Then
                currentpage = 13
                ButtonPage13_Click(vbNull, Nothing)
            ElseIf currentpage = 15 Then
                currentpage = 14
                ButtonPage14_Click(vbNull, Nothing)
            ElseIf currentpage = 16 Then
                currentpage = 15
                ButtonPage15_Click(vbNull, Nothing)
            ElseIf currentpage = 17 Then
                currentpage = 16
                ButtonPage16_Click(vbNull, Nothing)
            ElseIf currentpage = 18 Then
                currentpage = 17
                ButtonPage17_Click(vbNull, Nothing)
            End If
            Exit Sub
        End If

        ' newvalue stays 0 if keyboardlaunchcolumn holds anything other than 1 to 4, and launch is
        ' then handed slot 0.
        Dim newvalue As Integer = 0
        Dim pagestart As Integer
        ' pagecontrol is declared outside the search loops, so it keeps the control that matched
        ' after the GoTo jumps out of For Each.
        Dim pagecontrol As PanelEx

        ' A letter only launches while Timer1 is enabled, and the digit branches below are what
        ' enable it. When Timer1 is off, this empty branch does nothing and the key falls through
        ' to the digit checks. When Timer1 is on but the key is not a letter from A to R, it falls
        ' through the same way.
        If Timer1.Enabled = False Then
        ElseIf CInt(e.KeyCode) > 64 And CInt(e.KeyCode) < 83 Then
            ' Timer1 is disabled before launching, so this branch ignores a further letter until
            ' Timer1 is enabled again, as a digit press does.
            Timer1.Enabled = False
            drawmenu()
            ' pagestart is the number of slots on all pages before the current one, that is
            ' (currentpage - 1) * 72 written out as repeated sums. Page 1 gives 0, page 2 gives 72
            ' and page 18 gives 1224. If currentpage is outside 1 to 18, pagestart is left
            ' unassigned at its default of 0.
            If currentpage = 1 Then
                pagestart = 0
            End If
            If currentpage = 2 Then
                pagestart = 72
            End If
            If currentpage = 3 Then
                pagestart = 72 + 72
            End If
            If currentpage = 4 Then
                pagestart = 72 + 72 + 72
            End If
            If currentpage = 5 Then
                pagestart = 72 + 72 + 72 + 72
            End If
            If currentpage = 6 Then
                pagestart = 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 7 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 8 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 9 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 10 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 11 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 12 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 13 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 14 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 15 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 16 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 17 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 18 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If


            ' The slot is the letter's position (A=1 through R=18), plus 18 for each column to the
            ' left, plus pagestart. Example: page 2, column 3 and key C (67) give 67 - 64 + 18 +
            ' 18 + 72 = 111.
            If keyboardlaunchcolumn = 1 Then
                newvalue = CInt(e.KeyCode) - 64 + pagestart
            End If
            If keyboardlaunchcolumn = 2 Then
                newvalue = CInt(e.KeyCode) - 64 + 18 + pagestart
            End If
            If keyboardlaunchcolumn = 3 Then
                newvalue = CInt(e.KeyCode) - 64 + 18 + 18 + pagestart
            End If
            If keyboardlaunchcolumn = 4 Then
                newvalue = CInt(e.KeyCode) - 64 + 18 + 18 + 18 + pagestart
            End If
            ' launch takes its input through shared fields rather than parameters. startuplaunch
            ' is cleared and launchwhat receives the slot number before the call.
            startuplaunch = 0
            launchwhat = newvalue
            launch()
            Exit Sub
        End If

        ' TESTING Column 1
        Dim buttonnum As String
        Dim i As Integer
        ' Each digit 1 to 4 uses the same steps. It sets keyboardlaunchcolumn, gives that column's
        ' 18 buttons on the current page captions prefixed "(A) " to "(R) ", and restarts Timer1
        ' so that a letter can follow. The four blocks differ only in the column number and in the
        ' range of slots.
        If e.KeyCode = Keys.D1 Then
            ' keyboardlaunchcolumn persists after this handler returns. The letter branch of a
            ' later key press reads it to pick the column.
            keyboardlaunchcolumn = 1
            ' drawmenu is called before the caption loop, so the lettered captions written below
            ' are set after it and are the ones left showing.
            drawmenu()
            If currentpage = 1 Then
                pagestart = 0
            End If
            If currentpage = 2 Then
                pagestart = 72
            End If
            If currentpage = 3 Then
                pagestart = 72 + 72
            End If
            If currentpage = 4 Then
                pagestart = 72 + 72 + 72
            End If
            If currentpage = 5 Then
                pagestart = 72 + 72 + 72 + 72
            End If
            If currentpage = 6 Then
                pagestart = 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 7 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 8 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 9 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 10 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 11 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 12 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 13 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 14 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 15 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 16 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 17 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 18 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If

            ' i holds the character code of the letter for each button. It starts at 64 and is
            ' raised before use, so the first button gets 65, "A", and the eighteenth gets 82,
            ' "R".
            i = 64
            ' Column 1 covers slots pagestart+1 to pagestart+18. On page 2 that is 73 to 90.
            For cc = pagestart + 1 To pagestart + 18
                i = i + 1
                ' Button names are numbered within the page, not across pages. Here cc - pagestart
                ' runs from 1 to 18, so the names sought are "button1" to "button18" on every
                ' page. The "#" format writes the integer without padding.
                buttonnum = "button" + Format(cc - pagestart, "#")
                ' Names are compared with case and surrounding spaces ignored. The first control
                ' in MyPanel1 whose name matches is taken.
                For Each pagecontrol In Me.MyPanel1.Controls
                    If pagecontrol.Name.ToUpper.Trim = buttonnum.ToUpper.Trim Then GoTo foundit1
                Next
' Reached by the GoTo, with pagecontrol holding the matching panel for the current cc.
foundit1:
                ' A filled slot gets a caption such as "(C) " followed by its title. An empty
                ' title clears the caption, so blank slots show no letter.
                If menutitle(cc) <> "" Then
                    pagecontrol.Text = "(" + Chr(i) + ") " + menutitle(cc)
                Else
                    pagecontrol.Text = ""
                End If
            Next
            ' Setting Enabled to False and then True restarts Timer1's interval even if it was
            ' already running. Each digit press therefore gives a fresh window in which a letter
            ' can launch.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If

        ' TESTING Column 2
        If e.KeyCode = Keys.D2 Then
            ' Column 2 follows the same steps as digit 1, storing 2 so the letter branch adds 18
            ' to the slot.
            keyboardlaunchcolumn = 2
            drawmenu()
            If currentpage = 1 Then
                pagestart = 0
            End If
            If currentpage = 2 Then
                pagestart = 72
            End If
            If currentpage = 3 Then
                pagestart = 72 + 72
            End If
            If currentpage = 4 Then
                pagestart = 72 + 72 + 72
            End If
            If currentpage = 5 Then
                pagestart = 72 + 72 + 72 + 72
            End If
            If currentpage = 6 Then
                pagestart = 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 7 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 8 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 9 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 10 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 11 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 12 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 13 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 14 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 15 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 16 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 17 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 18 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If

            ' The letters start again from A, so row letters are the same in every column and only
            ' keyboardlaunchcolumn tells the columns apart.
            i = 64
            ' Column 2 covers slots pagestart+19 to pagestart+36. Here cc - pagestart gives the
            ' names "button19" to "button36".
            For cc = pagestart + 18 + 1 To pagestart + 18 + 18
                i = i + 1
                buttonnum = "button" + Format(cc - pagestart, "#")
                For Each pagecontrol In Me.MyPanel1.Controls
                    If pagecontrol.Name.ToUpper.Trim = buttonnum.ToUpper.Trim Then GoTo foundit2
                Next
foundit2:
                If menutitle(cc) <> "" Then
                    pagecontrol.Text = "(" + Chr(i) + ") " + menutitle(cc)
                Else
                    pagecontrol.Text = ""
                End If
            Next
            ' Restarting Timer1 arms the letter branch for column 2 with a full interval.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If

        ' TESTING Column 3
        If e.KeyCode = Keys.D3 Then
            ' Column 3 stores 3, so the letter branch adds 36 to the slot.
            keyboardlaunchcolumn = 3
            drawmenu()
            If currentpage = 1 Then
                pagestart = 0
            End If
            If currentpage = 2 Then
                pagestart = 72
            End If
            If currentpage = 3 Then
                pagestart = 72 + 72
            End If
            If currentpage = 4 Then
                pagestart = 72 + 72 + 72
            End If
            If currentpage = 5 Then
                pagestart = 72 + 72 + 72 + 72
            End If
            If currentpage = 6 Then
                pagestart = 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 7 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 8 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 9 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 10 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 11 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 12 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 13 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 14 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 15 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 16 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 17 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 18 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If

            i = 64
            ' Column 3 covers slots pagestart+37 to pagestart+54, matching buttons "button37" to
            ' "button54". Example: on page 3, where pagestart is 144, the slots are 181 to 198.
            For cc = pagestart + 18 + 18 + 1 To pagestart + 18 + 18 + 18
                i = i + 1
                buttonnum = "button" + Format(cc - pagestart, "#")
                For Each pagecontrol In Me.MyPanel1.Controls
                    If pagecontrol.Name.ToUpper.Trim = buttonnum.ToUpper.Trim Then GoTo foundit3
                Next
foundit3:
                If menutitle(cc) <> "" Then
                    pagecontrol.Text = "(" + Chr(i) + ") " + menutitle(cc)
                Else
                    pagecontrol.Text = ""
                End If
            Next
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
        ' TESTING Column 4
        If e.KeyCode = Keys.D4 Then
            ' Column 4 stores 4, so the letter branch adds 54 to the slot.
            keyboardlaunchcolumn = 4
            drawmenu()
            If currentpage = 1 Then
                pagestart = 0
            End If
            If currentpage = 2 Then
                pagestart = 72
            End If
            If currentpage = 3 Then
                pagestart = 72 + 72
            End If
            If currentpage = 4 Then
                pagestart = 72 + 72 + 72
            End If
            If currentpage = 5 Then
                pagestart = 72 + 72 + 72 + 72
            End If
            If currentpage = 6 Then
                pagestart = 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 7 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 8 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 9 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 10 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 11 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 12 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 13 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 14 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 15 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 16 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 17 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If
            If currentpage = 18 Then
                pagestart = 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72 + 72
            End If

            i = 64
            ' Column 4 runs from pagestart+55 up to pagestart+55+17, which is pagestart+72, the
            ' last slot of the page. It matches buttons "button55" to "button72".
            For cc = pagestart + 18 + 18 + 18 + 1 To pagestart + 18 + 18 + 18 + 1 + 17
                i = i + 1
                buttonnum = "button" + Format(cc - pagestart, "#")
                For Each pagecontrol In Me.MyPanel1.Controls
                    If pagecontrol.Name.ToUpper.Trim = buttonnum.ToUpper.Trim Then GoTo foundit4
                Next
foundit4:
                If menutitle(cc) <> "" Then
                    pagecontrol.Text = "(" + Chr(i) + ") " + menutitle(cc)
                Else
                    pagecontrol.Text = ""
                End If
            Next
            ' This is the same restart as for the other columns. A letter from A to R now maps to
            ' slots pagestart+55 through pagestart+72.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

#End Region

End Class
