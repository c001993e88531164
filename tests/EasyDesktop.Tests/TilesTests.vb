' Tests what happens when tiles are used: clicking and its repeat guard, passwords and prompts,
' page tiles, dragging tiles and files, keyboard choice, hover text and the pressed look. xUnit
' builds a new instance per test, so each test gets a fresh work folder with a shell script that
' appends its arguments to out.txt. Start gives page 1 tiles that run that script with different
' switches, and Runs tells which tiles ran by reading the output lines. Form events are raised by
' calling the protected Control handlers through reflection on the UI thread, and a click is a
' drop of the tile's own number on itself.
Imports System.Reflection

<Collection("program")>
Public Class TilesTests
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly Work As String = IO.Path.Combine(DataRoot, "tiles")
    Private ReadOnly Script As String = IO.Path.Combine(Work, "run.sh")
    Private ReadOnly Output As String = IO.Path.Combine(Work, "out.txt")

    Public Sub New()
        IO.Directory.CreateDirectory(Work)
        ' The script writes its arguments as one line, so each run adds just the tile's switches.
        IO.File.WriteAllText(Script, "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & Output & "'" & vbLf)
        Process.Start("chmod", "+x " & Script).WaitForExit()
        ' Old output is removed so Runs counts only this test's runs.
        IO.File.Delete(Output)
    End Sub

    ''' <summary>Starts the program on a page 1 whose tiles run the test script.</summary>
    Private Function Start() As Form1
        ' All three greetings are the same, so hover checks do not depend on the hour; tile 11 has
        ' a title but no command, and tile 21 is in column 2.
        Return StartProgram("settings.dat", "[main]" & vbCrLf & "morning=Hello user" & vbCrLf & "afternoon=Hello user" & vbCrLf & "evening=Hello user" & vbCrLf,
                            "page1.dat", Tile(1, "title", "One", "commandline", Script, "switches", "one") &
                                         Tile(2, "title", "Two", "commandline", Script, "switches", "two", "description", "Runs the script") &
                                         Tile(3, "title", "Secret", "commandline", Script, "switches", "secret", "password", "pw") &
                                         Tile(4, "title", "Asks", "commandline", Script, "switches", "asked", "prompt", "Really run it?") &
                                         Tile(5, "title", "To page 3", "commandline", "Page 3") &
                                         Tile(6, "title", "Mover", "commandline", Script, "switches", "mover") &
                                         Tile(11, "title", "Taken") &
                                         Tile(21, "title", "Keyed", "commandline", Script, "switches", "keyed"))
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Looks the named handler up on Control, non-public included, and calls it on the UI
        ' thread with the given event arguments.
        OnUi(Sub() GetType(Control).GetMethod(name, Flags).Invoke(c, {e}))
    End Sub

    ''' <summary>Drops data on tile n, as the end of a drag over it does.</summary>
    Private Shared Sub Drop(ByVal f As Form1, ByVal n As Integer, ByVal data As IDataObject)
        ' Drops at point (0,0) with no keys held, allowing every effect and proposing Move.
        Raise(StartTests.TileOf(f, n), "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))
    End Sub

    ''' <summary>A click on tile n: the drag it starts carries the tile's slot number and ends on the tile.</summary>
    Friend Shared Sub Click(ByVal f As Form1, ByVal n As Integer)
        ' The data is the slot number as text, the form a tile drag carries, dropped on the tile
        ' it came from.
        Drop(f, n, New DataObject(DataFormats.Text, CStr(n)))
    End Sub

    ''' <summary>The runs of the script so far: once the expected number is there, or after a second when none is.</summary>
    Private Function Runs(Optional ByVal expected As Integer = 0) As String()
        ' With no runs expected it waits a full second to see that none appear; otherwise it waits
        ' up to five seconds.
        Dim until = DateTime.Now.AddSeconds(If(expected = 0, 1, 5))
        Do
            Pump(100)
            Dim lines = If(IO.File.Exists(Output), IO.File.ReadAllLines(Output), New String() {})
            ' Runs(2) returns as soon as two lines exist, while Runs() returns only at its
            ' one-second deadline, whatever the file holds.
            If (expected > 0 And lines.Length >= expected) Or DateTime.Now > until Then Return lines
        Loop
    End Function

    ''' <summary>
    ''' Holds or releases Shift the way Mono's SendKeys delivers a key: as a key event in the
    ''' form's event queue, which Control.ModifierKeys (and so GetAsyncKeyState) then reports.
    ''' </summary>
    Private Shared Sub Shift(ByVal f As Form1, ByVal down As Boolean)
        OnUi(Sub()
                 Dim swf = GetType(Control).Assembly
                 Dim msgType = swf.GetType("System.Windows.Forms.MSG")
                 Dim m As ValueType = Activator.CreateInstance(msgType) ' not Object: VB would copy the boxed MSG on each call
                 ' The message is the first value for a press and the second for a release,
                 ' wrapped in the internal Msg enum the field expects.
                 msgType.GetField("message", Flags).SetValue(m, [Enum].ToObject(swf.GetType("System.Windows.Forms.Msg"), If(down, &H100, &H101)))
                 ' wParam carries the Shift key code.
                 msgType.GetField("wParam", Flags).SetValue(m, New IntPtr(Keys.ShiftKey))
                 Dim q As New Collections.Queue()
                 q.Enqueue(m)
                 ' SendInput takes the form's handle and a queue of messages, here just one.
                 swf.GetType("System.Windows.Forms.XplatUI").GetMethod("SendInput", Flags).Invoke(Nothing, {f.Handle, q})
             End Sub)
        ' Gives the queued key event time to be handled, then confirms ModifierKeys reports
        ' exactly the state asked for.
        Pump(200)
        Assert.Equal(down, OnUi(Function() Control.ModifierKeys = Keys.Shift))
    End Sub

    <Fact>
    Public Sub ClickRunsTheTileTwiceInARowButNotTwiceWithin750ms()
        Dim f = Start()
        ' Two clicks right after each other run the tile only once.
        Click(f, 2)
        Click(f, 2)
        Assert.Equal({"two"}, Runs(1))
        ' After 800 ms, past the 750 ms guard, a further click runs it again.
        Pump(800)
        Click(f, 2)
        Assert.Equal({"two", "two"}, Runs(2))
    End Sub

    <Fact>
    Public Sub ClickInTheGapBesideATileRunsIt()
        Dim f = Start()
        Raise(f.MyPanel1, "OnMouseUp", OnUi(Function()
                                                 Dim t = StartTests.TileOf(f, 2)
                                                 ' The release lands 2 px left of tile 2 at half its
                                                 ' height, in the panel's gap and not on any tile.
                                                 Return New MouseEventArgs(MouseButtons.Left, 1, t.Left - 2, t.Top + t.Height \ 2, 0)
                                             End Function))
        Assert.Equal({"two"}, Runs(1))
    End Sub

    <Fact>
    Public Sub PasswordTileAsksAndRefusesAWrongAnswer()
        Dim f = Start()
        Dim asked As New List(Of String)
        Dim said As New List(Of String)
        ExpectDialog1("wrong", asked)
        ExpectMessage(DialogResult.OK, said)
        Click(f, 3)
        ' Single also proves there was exactly one request and one message.
        Assert.Equal("Password|Please enter password:|True", asked.Single())
        Assert.Contains("Invalid password entered.", said.Single())
        Assert.Empty(Runs())
    End Sub

    <Fact>
    Public Sub PromptIsAskedBeforeTheTileRuns()
        Dim f = Start()
        Dim said As New List(Of String)
        ' Cancel on the prompt runs nothing.
        ExpectMessage(DialogResult.Cancel, said)
        Click(f, 4)
        Assert.Empty(Runs())
        ' Waits past the repeat guard so the second click counts.
        Pump(800)
        ExpectMessage(DialogResult.OK, said)
        Click(f, 4)
        Assert.Equal({"asked"}, Runs(1))
        ' Both prompts carried the tile's prompt text.
        Assert.All(said, Sub(s) Assert.Contains("Really run it?", s))
    End Sub

    <Fact>
    Public Sub PageTileSwitchesToThatPage()
        Dim f = Start()
        ' Tile 5's command line "Page 3" switches pages instead of running a program.
        Click(f, 5)
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal(3, OnUi(Function() Global.EasyDesktop.Module1.currentpage))
    End Sub

    <Fact>
    Public Sub DragOntoAnEmptyTileMovesItAndWithShiftCopiesIt()
        Dim f = Start()
        ' Dropping slot 6's number on empty slot 9 moves tile 6 there with its fields and empties
        ' 6.
        Drop(f, 9, New DataObject(DataFormats.Text, "6"))
        Assert.Equal("Mover", ReadIni("page1.dat", "9", "title"))
        Assert.Equal("mover", ReadIni("page1.dat", "9", "switches"))
        Assert.Equal("", ReadIni("page1.dat", "6", "title"))
        Assert.Equal({"Mover", ""}, OnUi(Function() {StartTests.TileOf(f, 9).Text, StartTests.TileOf(f, 6).Text}))
        ' The emptied tile keeps the tiles' own colours (a new data folder has no default colours yet).
        Assert.Equal(OnUi(Function() StartTests.TileOf(f, 7).Style.BackColor1.Color), OnUi(Function() StartTests.TileOf(f, 6).Style.BackColor1.Color))

        ' Shift is held only around the drop; Finally releases it even if the drop throws, so
        ' later tests start without it.
        Shift(f, True)
        Try
            Drop(f, 12, New DataObject(DataFormats.Text, "9"))
        Finally
            Shift(f, False)
        End Try
        ' With Shift the tile is copied: 9 keeps Mover and 12 gets a copy.
        Assert.Equal({"Mover", "Mover"}, {ReadIni("page1.dat", "9", "title"), ReadIni("page1.dat", "12", "title")})
        ' Text that is no tile's number moves nothing: words from another program, or a number
        ' past what a slot can hold.
        Drop(f, 9, New DataObject(DataFormats.Text, "hello"))
        Drop(f, 6, New DataObject(DataFormats.Text, "99999999999"))
        ' The restart shows the two bad drops changed nothing stored.
        f = Restart()
        Assert.Equal({"Mover", "", "Mover"}, OnUi(Function() {StartTests.TileOf(f, 9).Text, StartTests.TileOf(f, 6).Text, StartTests.TileOf(f, 12).Text}))
    End Sub

    <Fact>
    Public Sub DroppedFilesFillTheTileAndTheNextEmptyOnes()
        Dim f = Start()
        Dim alpha = IO.Path.Combine(Work, "Alpha.txt")
        Dim beta = IO.Path.Combine(Work, "Beta.lnk")
        IO.File.WriteAllText(alpha, "a")
        IO.File.WriteAllText(beta, "shortcut")
        Dim files As New DataObject(DataFormats.FileDrop, {alpha, beta})
        ' The enter offers Copy and Link; the tile must accept both by setting Effect.
        Dim enter As New DragEventArgs(files, 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Link, DragDropEffects.None)
        Raise(StartTests.TileOf(f, 10), "OnDragEnter", enter)
        Assert.Equal(DragDropEffects.Copy Or DragDropEffects.Link, enter.Effect)
        ' Two files dropped on slot 10: the first fills 10, and the second skips taken slot 11 and
        ' goes to 12.
        Drop(f, 10, files)

        ' A file's title is its name without extension and its command line the full path.
        Assert.Equal({"Alpha", alpha}, {ReadIni("page1.dat", "10", "title"), ReadIni("page1.dat", "10", "commandline")})
        Assert.Equal("Taken", ReadIni("page1.dat", "11", "title"))
        Assert.Equal("Beta", ReadIni("page1.dat", "12", "title"))
        ' The .lnk file is copied into the links folder, and slot 12 points at that copy, not at
        ' the dropped file.
        Dim link = IO.Directory.GetFiles(IO.Path.Combine(DataPath, "links")).Single()
        ' The stored path uses backslashes, so only its ending is compared.
        Assert.EndsWith("\links\" & IO.Path.GetFileName(link), ReadIni("page1.dat", "12", "commandline"))
        Assert.Equal("shortcut", IO.File.ReadAllText(link))
        Assert.Equal({"Alpha", "Beta"}, OnUi(Function() {StartTests.TileOf(f, 10).Text, StartTests.TileOf(f, 12).Text}))
        f = Restart()
        Assert.Equal({"Alpha", "Taken", "Beta"}, OnUi(Function() {StartTests.TileOf(f, 10).Text, StartTests.TileOf(f, 11).Text, StartTests.TileOf(f, 12).Text}))
    End Sub

    <Fact>
    Public Sub DroppedFileAsksBeforeOverwritingAndLeavesAProtectedTile()
        Dim f = Start()
        Dim files As New DataObject(DataFormats.FileDrop, {Script})
        Dim said As New List(Of String)
        ' Dropping on filled tile 1 asks to overwrite; No keeps it.
        ExpectMessage(DialogResult.No, said)
        Drop(f, 1, files)
        ExpectMessage(DialogResult.OK, said)
        ' Tile 3 has a password, so the drop is refused with a message and nothing is asked.
        Drop(f, 3, files)
        Assert.Contains("Overwrite existing menu button?", said(0))
        Assert.Contains("You can not drag and drop password protected menu buttons.", said(1))
        Assert.Equal({"One", "Secret"}, {ReadIni("page1.dat", "1", "title"), ReadIni("page1.dat", "3", "title")})
    End Sub

    <Fact>
    Public Sub DigitThenLetterRunsThatTileOfTheColumn()
        Dim f = Start()
        ' A column has 18 tiles, A to R: a later letter runs nothing.
        StartTests.KeyUp(f, Keys.D1)
        StartTests.KeyUp(f, Keys.U)
        Assert.Empty(Runs())
        ' The digit picks the column and the letter the row: after 2, slot 21 = (2 − 1) × 18 + 3
        ' shows letter C.
        StartTests.KeyUp(f, Keys.D2)
        Assert.Equal("(C) Keyed", OnUi(Function() StartTests.TileOf(f, 21).Text))
        ' Pressing C then runs that tile.
        StartTests.KeyUp(f, Keys.C)
        Assert.Equal({"keyed"}, Runs(1))
    End Sub

    <Fact>
    Public Sub HoverShowsTheDescriptionAndTheGreetingElsewhere()
        Dim f = Start()
        ' Hovering over tile 2 shows its description in LabelItem5.
        Raise(StartTests.TileOf(f, 2), "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
        Assert.Equal("Runs the script", OnUi(Function() f.LabelItem5.Text))
        ' Moving over the panel itself brings the greeting back.
        Raise(f.MyPanel1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 2, 2, 0))
        Assert.Equal("Hello user", OnUi(Function() f.LabelItem5.Text))
    End Sub

    <Fact>
    Public Sub PressedTileLooksNormalAgainOnReleaseOrDragLeaveAndRightReleaseOpensItsMenu()
        Dim f = Start()
        ' A tile counts as pressed while its border side is anything but None.
        Dim pressed = Function(n As Integer) OnUi(Function() StartTests.TileOf(f, n).Style.BorderSide <> DevComponents.DotNetBar.eBorderSide.None)
        Assert.False(pressed(5))
        Dim right As New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)
        Raise(StartTests.TileOf(f, 5), "OnMouseDown", right)
        Assert.True(pressed(5))
        ' Releasing the right button restores the look, opens the context menu and records tile 5
        ' as the one to edit.
        Raise(StartTests.TileOf(f, 5), "OnMouseUp", right)
        Assert.False(pressed(5))
        Assert.True(OnUi(Function() f.ContextMenuStrip1.Visible))
        Assert.Equal(5, OnUi(Function() Global.EasyDesktop.Module1.editwhichbutton))
        OnUi(Sub() f.ContextMenuStrip1.Close())

        Raise(StartTests.TileOf(f, 6), "OnMouseDown", right)
        Assert.True(pressed(6))
        ' Leaving the tile during a drag also restores its look.
        Raise(StartTests.TileOf(f, 6), "OnDragLeave", EventArgs.Empty)
        Assert.False(pressed(6))
    End Sub
End Class
