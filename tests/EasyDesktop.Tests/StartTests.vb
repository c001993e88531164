' Checks what the program shows at start and how pages are reached: tile text, colours, icons and
' alignment from page1.dat, switching to page 2 by key or tab, page passwords, launches at startup
' and a missing data folder. Settings and Page1 build the shared page data, TileOf finds a tile by
' its slot number and KeyUp feeds a key release to the form. TileOf and KeyUp are also used by the
' other test classes. Calls that read or drive the form go through OnUi.
Imports DevComponents.DotNetBar

<Collection("program")>
Public Class StartTests

    Friend Shared Function Settings() As String
        ' Page 2 gets a name and a colour, page 3 a password; page 1 keeps the default name "Menu
        ' Page 1".
        Return "[main]" & vbCrLf & "page2name=Tools" & vbCrLf & "page2color=FF8080" & vbCrLf & "page3password=secret" & vbCrLf
    End Function

    Friend Shared Function Page1() As String
        ' Tile 1 sets every look field, tile 2 is hidden and tile 3 centred, so one start checks
        ' each rule.
        Return Tile(1, "title", "Mail", "commandline", "x", "textcolor", "FFFFFF", "backcolor", "800000", "icon", "3") &
               Tile(2, "title", "Secret", "hidden", "yes") &
               Tile(3, "title", "Middle", "center", "yes")
    End Function

    Friend Shared Function TileOf(ByVal f As Form1, ByVal n As Integer) As PanelEx
        ' Tiles are found inside MyPanel1 by the control name "button" plus the slot number.
        Return CType(f.MyPanel1.Controls("button" & n), PanelEx)
    End Function

    Friend Shared Sub KeyUp(ByVal f As Form1, ByVal key As Keys)
        ' OnKeyUp is protected, so reflection calls it on the form, on the UI thread, as a
        ' released key would.
        OnUi(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(key)}))
    End Sub

    <Fact>
    Public Sub ShowsPageOneTilesAsTheFilesSay()
        Dim f = StartProgram("settings.dat", Settings(), "page1.dat", Page1(), "page2.dat", Tile(1, "title", "Tools tile"))
        OnUi(Sub()
                 Assert.Equal("Menu Page 1 - EasyDesktop 10", f.Text)
                 Assert.Equal("Mail", TileOf(f, 1).Text)
                 ' Colour strings are read in OLE byte order, blue first: "800000" gives blue 128
                 ' with red 0, the navy checked next, while "FFFFFF" stays white.
                 Assert.Equal(Color.FromArgb(255, 255, 255).ToArgb(), TileOf(f, 1).Style.ForeColor.Color.ToArgb())
                 Assert.Equal(Color.FromArgb(0, 0, 128).ToArgb(), TileOf(f, 1).Style.BackColor1.Color.ToArgb())
                 ' Icon 3 uses the very Image object of picture box small3.
                 Assert.Same(f.small3.Image, TileOf(f, 1).Style.BackgroundImage)
                 Assert.Equal("", TileOf(f, 2).Text)
                 Assert.Equal(StringAlignment.Center, TileOf(f, 3).Style.Alignment)
                 Assert.Equal(StringAlignment.Near, TileOf(f, 1).Style.Alignment)
                 ' The page menu item for page 2 takes its stored name.
                 Assert.Equal("Tools", f.ButtonItem102.Text)
                 Assert.True(f.MyPanel1.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub KeysTabsAndPageMenuShowPageTwo()
        Dim f = StartProgram("settings.dat", Settings(), "page1.dat", Page1(), "page2.dat", Tile(1, "title", "Tools tile"))
        ' Both ways to page 2 are tried: the PageUp key and the page tab.
        Dim ways As New List(Of Action) From {
            Sub() KeyUp(f, Keys.PageUp), Sub() OnUi(Sub() f.ButtonItem5.RaiseClick())}
        For Each way In ways
            ' Each way starts from page 1, so the title check before it is always the same.
            OnUi(Sub() f.ButtonItem4.RaiseClick())
            Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))
            way()
            OnUi(Sub()
                     Assert.Equal("Tools - EasyDesktop 10", f.Text)
                     Assert.Equal("Tools tile", TileOf(f, 1).Text)
                     ' The form takes page 2's stored colour FF8080, read the same OLE way.
                     Assert.Equal(ColorTranslator.FromOle(&HFF8080).ToArgb(), f.BackColor.ToArgb())
                 End Sub)
        Next
    End Sub

    <Fact>
    Public Sub PagePasswordIsAskedAndAWrongOneRefused()
        Dim f = StartProgram("settings.dat", Settings(), "page1.dat", Page1())
        Dim asked As New List(Of String)
        ExpectDialog1("wrong", asked)
        ExpectMessage(DialogResult.OK)
        ' ButtonItem6 opens page 3, which has a password.
        OnUi(Sub() f.ButtonItem6.RaiseClick())
        Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal(1, OnUi(Function() Global.EasyDesktop.Module1.currentpage))
        ' The recorded request carries the Password title and its prompt text.
        Assert.Equal("Password|Please enter password:|True", asked(0))

        ' Cancelling the request shows no message and stays on page 1.
        ExpectDialog1(Nothing)
        OnUi(Sub() f.ButtonItem6.RaiseClick())
        Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))

        ExpectDialog1("secret")
        OnUi(Sub() f.ButtonItem6.RaiseClick())
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))

        ' Page 3 is now the remembered start page: refused at start, page 1 shows and its tiles answer.
        IO.File.WriteAllText(IO.Path.Combine(DataPath, "page3.dat"), Tile(1, "title", "To page 2", "commandline", "Page 2"))
        ' The restart lands on page 3, the remembered page, and asks for its password; a wrong one
        ' is refused with one message.
        ExpectDialog1("wrong")
        ExpectMessage(DialogResult.OK)
        f = Restart()
        Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal("Mail", OnUi(Function() TileOf(f, 1).Text))
        ' Clicking tile 1 proves page 1's tiles are loaded: page 3's tile 1 would switch to page
        ' 2.
        TilesTests.Click(f, 1)
        Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal(0, PendingAnswers())
    End Sub

    <Fact>
    Public Sub LaunchesStartupTilesWithoutAskingTheirPassword()
        Dim script = IO.Path.Combine(DataRoot, "startup.sh")
        Dim ran = IO.Path.Combine(DataRoot, "startup-ran.txt")
        IO.Directory.CreateDirectory(DataRoot)
        IO.File.Delete(ran)
        ' The script appends a line to the ran file, so the file's existence proves the tile was
        ' launched.
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ran >> " & ran & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        ' Password and prompt are set but no answers are queued, so a launch at startup must not
        ' ask.
        StartProgram("page2.dat", Tile(5, "title", "At start", "commandline", script, "launchatstartup", "yes", "password", "pw", "prompt", "Sure?"))
        ' Waits up to 50 × 100 ms, five seconds, for the launched script to write.
        For i As Integer = 1 To 50
            If IO.File.Exists(ran) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(IO.File.Exists(ran))
        ' The module's startuplaunch field is expected back at 0 after the launch.
        Assert.Equal(0, OnUi(Function() Global.EasyDesktop.Module1.startuplaunch))
    End Sub

    <Fact>
    Public Sub CreatesAMissingDataFolder()
        ' The program is stopped first so the data folder can be deleted before the next start.
        StopProgram()
        If IO.Directory.Exists(DataPath) Then IO.Directory.Delete(DataPath, True)
        Restart()
        ' The start must rebuild the folder with its links subfolder and a title cache.
        Assert.True(IO.Directory.Exists(IO.Path.Combine(DataPath, "links")))
        Assert.True(IO.File.Exists(IO.Path.Combine(DataPath, "title.dat")))
    End Sub
End Class
