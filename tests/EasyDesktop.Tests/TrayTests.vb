' Checks the tray icon, the font-samples button, the hot corner and Timer3 by starting the program
' with a small settings file and driving its controls through OnUi and Pump. Reflection reaches
' non-public members: it fakes a tray click and reads the popup's drop-down.
Imports System.Reflection

<Collection("program")>
Public Class TrayTests

    Private Shared Function OpenPalette(ByVal f As Form1) As ToolStripDropDown
        Return OnUi(Function()
                        ' Calls NotifyIcon's protected OnMouseClick with a single left click, so
                        ' the tray click happens without real mouse input.
                        GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                        ' Reads PopupMenu's non-public "menu" field so the test can check the
                        ' shown palette and click its items.
                        Return CType(GetType(DevExpress.XtraBars.PopupMenu).GetField("menu", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.PopupMenu1), ToolStripDropDown)
                    End Function)
    End Function

    <Fact>
    Public Sub TrayIconOpensThePaletteAndACharacterGoesOnTheClipboard()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        Dim palette = OpenPalette(f)
        Assert.True(OnUi(Function() palette.Visible))
        ' First throws if no item's text is exactly "ä", which fails the test.
        OnUi(Sub() palette.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "ä").PerformClick())
        Assert.Equal("ä", OnUi(Function() Clipboard.GetText()))
    End Sub

    <Fact>
    Public Sub FontSamplesStartsThePartBesideTheProgramAndItShowsEachFont()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' mainpath2, the program's folder, is the test runner's here: aim it at the logging script's.
        Module1.mainpath2 = IO.Path.Combine(DataRoot, "bin")
        ' Only FontSamples.exe may be started, and only once, by the button click.
        Assert.Equal({"FontSamples.exe"}, PowerTests.Started({"FontSamples.exe"}, 1, Sub() OnUi(Sub() f.BarButtonItem107.PerformClick())))
        Dim samples = OnUi(Function()
                               Dim w As New FontSamples.Form1()
                               w.Show()
                               ' Each line is the sample's text up to its first colon, then "|",
                               ' then the font it is drawn in.
                               Dim lines = w.Controls(0).Controls.Cast(Of Control).Select(Function(c) Split(c.Text, ":")(0) & "|" & c.Font.Name).ToList()
                               w.Close()
                               Return lines
                           End Function)
        ' Each expected line repeats the family name, so each sample must be labelled with and
        ' drawn in its own font, in installed-font order.
        Assert.Equal(FontFamily.Families.Select(Function(ff) ff.Name & "|" & ff.Name), samples)
    End Sub

    ''' <summary>
    ''' On a desktop (a window manager, openbox) with another program's window (xmessage) in front,
    ''' the corner does nothing, brings this window back in front, or shows the desktop.
    ''' </summary>
    <Fact>
    Public Sub HotCornerActsByItsMode()
        Dim wm = Process.Start("openbox", "--sm-disable")
        Try
            For Each mode In {"Disabled", "EasyDesktop to front", "Show desktop"}
                ' The cursor starts away from the corner so that starting the program does not set
                ' it off.
                OnUi(Sub() Cursor.Position = New Point(640, 500))
                Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "corners=" & mode & vbCrLf & "cornerdelay=1 second" & vbCrLf)
                Dim other = Process.Start("xmessage", "-title other another program")
                Try
                    Pump(1000)
                    ' Activating xmessage takes focus from the form; the loop then waits up to 5
                    ' seconds for that.
                    Process.Start("xdotool", "search --name other windowactivate").WaitForExit()
                    Dim until = DateTime.Now.AddSeconds(5)
                    Do Until OnUi(Function() Form.ActiveForm Is Nothing) OrElse DateTime.Now > until
                        Pump(100)
                    Loop
                    Assert.Null(OnUi(Function() Form.ActiveForm))
                    OnUi(Sub() Cursor.Position = New Point(0, 0))
                    ' 2500 ms is longer than the 1-second corner delay.
                    Pump(2500)
                    ' With "Disabled", this assertion and the next both expect False.
                    Assert.Equal(mode = "EasyDesktop to front", OnUi(Function() Form.ActiveForm Is f))
                    Assert.Equal(mode = "Show desktop", OnUi(Function() f.WindowState = FormWindowState.Minimized))
                Finally
                    other.Kill()
                End Try
            Next
        Finally
            wm.Kill()
            wm.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub Timer3KeepsTheGreetingInStepWithTheTimeOfDay()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "morning=M" & vbCrLf & "afternoon=A" & vbCrLf & "evening=E" & vbCrLf)
        Module1.greetingbutton = 0
        ' The stale text proves the timer rewrote the label.
        OnUi(Sub() f.LabelItem5.Text = "stale")
        Pump(3500)
        ' Before 13:00 gives M, 13:00 to 18:59 gives A, and later gives E; at 14:30 the label must
        ' read A.
        Assert.Equal(If(Now.Hour < 13, "M", If(Now.Hour < 19, "A", "E")), OnUi(Function() f.LabelItem5.Text))
    End Sub
End Class
