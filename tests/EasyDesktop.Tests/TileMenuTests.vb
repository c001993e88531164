' Exercises the tile context menu: edit, colours, default colours, hide and show, icons, insert,
' delete, alphabetize and file properties. Page2 starts the program with default colours stored
' and shows page 2. Choose opens the menu on a tile with a right release and clicks one item, and
' AnswerColour queues an answer for the colour dialog. Results are checked in three places that
' must agree: the page's ini file (ReadIni, IniTitles), the binary caches (Cache) and the tiles on
' screen (Titles). The last tests cover delete and alphabetize at a page's final slots, where
' moves must stop at slot 72.
Imports System.Reflection

<Collection("program")>
Public Class TileMenuTests

    ''' <summary>Starts the program with these page files and shows page 2.</summary>
    Private Shared Function Page2(ByVal ParamArray files() As String) As Form1
        ' defaulttext and defaultback give Set to Default Colors something to copy; ButtonItem5
        ' then shows page 2.
        Dim f = StartProgram({"settings.dat", "[main]" & vbCrLf & "defaulttext=FFFFFF" & vbCrLf & "defaultback=800000" & vbCrLf}.Concat(files).ToArray())
        OnUi(Sub() f.ButtonItem5.RaiseClick())
        Return f
    End Function

    ''' <summary>
    ''' Right-clicks tile n, as the user opens the tile menu, and clicks the item. Returns the
    ''' item's text as the menu showed it.
    ''' </summary>
    Private Shared Function Choose(ByVal f As Form1, ByVal n As Integer, ByVal item As ToolStripMenuItem) As String
        Return OnUi(Function()
                        ' A right-button release at (5,5) on the tile opens the context menu for
                        ' that tile, as a user's right-click does.
                        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(StartTests.TileOf(f, n), {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
                        Assert.True(f.ContextMenuStrip1.Visible)
                        ' The text is read before the click because an item such as Hide Button
                        ' changes its text when clicked.
                        Dim text = item.Text
                        item.PerformClick()
                        ' The menu is closed so the next Choose opens it afresh.
                        f.ContextMenuStrip1.Close()
                        Return text
                    End Function)
    End Function

    ''' <summary>
    ''' Answers the colour dialog (color2's ColorDialog): records the colour it opened with, then
    ''' picks the colour and OK, or Cancel.
    ''' </summary>
    Private Shared Sub AnswerColour(ByVal pick As Color, ByVal ok As Boolean, ByVal opened As List(Of Color))
        Expect(Function(w)
                   ' The colour swatch is the control whose type is exactly Panel, so derived
                   ' panels are skipped.
                   Dim panel = w.Controls.OfType(Of Panel)().FirstOrDefault(Function(c) c.GetType() Is GetType(Panel))
                   If panel Is Nothing Then Return False
                   ' The swatch's starting colour tells which colour the dialog opened with.
                   opened.Add(panel.BackColor)
                   panel.BackColor = pick
                   w.DialogResult = If(ok, DialogResult.OK, DialogResult.Cancel)
                   Return True
               End Function)
    End Sub

    ''' <summary>Reads one binary cache file (title.dat ...) as the program reads it.</summary>
    Private Shared Function Cache(ByVal name As String) As String()
        ' Holds 1297 strings, indexes 0 to 1296. Page 2 slot 1 sits at index 73 and page 18 slot
        ' 72 at 1296, which fits 72 slots per page: index = (page − 1) × 72 + slot.
        Dim a(1296) As String
        Dim n = FreeFile()
        FileOpen(n, IO.Path.Combine(DataPath, name), OpenMode.Binary)
        ' FileGet fills the whole array from the binary file; null entries then become empty
        ' strings so comparisons with "" work.
        FileGet(n, a)
        FileClose(n)
        Return a.Select(Function(s) If(s, "")).ToArray()
    End Function

    Private Shared Function Titles(ByVal f As Form1, ByVal ParamArray tiles() As Integer) As String
        ' Joins the on-screen text of the given tiles with commas; a hidden or empty tile adds an
        ' empty field.
        Return OnUi(Function() String.Join(",", tiles.Select(Function(n) StartTests.TileOf(f, n).Text)))
    End Function

    Private Shared Function IniTitles(ByVal file As String, ByVal ParamArray tiles() As Integer) As String
        ' The same join over the title key of each slot's section in a page file.
        Return String.Join(",", tiles.Select(Function(n) ReadIni(file, n.ToString(), "title")))
    End Function

    <Fact>
    Public Sub EditButtonShowsTheFieldsAndOkSavesThem()
        Dim f = Page2("page2.dat", Tile(1, "title", "Old", "commandline", "old.exe", "runstyle", "full", "admin", "yes"))
        Dim shown As String() = Nothing
        ' The first answer records what the edit window shows, changes the title and cancels.
        Expect(Function(w)
                   Dim edit = TryCast(w, EditButton)
                   If edit Is Nothing Then Return False
                   Dim p As ButtonProperties = edit.PropertyGrid1.SelectedObject
                   shown = {p.title, p.commandline, p.runstyle.ToString(), p.admin.ToString(), p.center.ToString()}
                   p.title = "Cancelled"
                   edit.Cancel_Button.PerformClick()
                   Return True
               End Function)
        Choose(f, 1, f.EditButtonToolStripMenuItem)
        Assert.Equal({"Old", "old.exe", "full", "True", "False"}, shown)
        ' Cancel left the stored title alone.
        Assert.Equal("Old", ReadIni("page2.dat", "1", "title"))

        Expect(Function(w)
                   Dim edit = TryCast(w, EditButton)
                   If edit Is Nothing Then Return False
                   Dim p As ButtonProperties = edit.PropertyGrid1.SelectedObject
                   ' The second answer changes every field and presses OK.
                   p.title = "New" : p.description = "About" : p.commandline = "new.exe" : p.switches = "-x" : p.defaultdir = "/tmp"
                   p.runstyle = RunStyle.min : p.admin = False : p.launchatstartup = True : p.password = "pw" : p.prompt = "Sure?" : p.macro = "abc" : p.center = True
                   edit.OK_Button.PerformClick()
                   Return True
               End Function)
        Choose(f, 1, f.EditButtonToolStripMenuItem)
        Dim keys = {"title", "description", "commandline", "switches", "defaultdir", "runstyle", "admin", "launchatstartup", "password", "prompt", "macro", "center"}
        ' Booleans are stored as yes or no and the run style by its name.
        Assert.Equal({"New", "About", "new.exe", "-x", "/tmp", "min", "no", "yes", "pw", "Sure?", "abc", "yes"}, keys.Select(Function(k) ReadIni("page2.dat", "1", k)).ToArray())
        ' Title, description, startup and centre are also written to their caches at page 2 slot
        ' 1, index 73.
        Assert.Equal({"New", "About", "yes", "yes"}, {Cache("title.dat")(73), Cache("desc.dat")(73), Cache("startups.dat")(73), Cache("center.dat")(73)})
        Assert.Equal("New", Titles(f, 1))
        Assert.Equal(StringAlignment.Center, OnUi(Function() StartTests.TileOf(f, 1).Style.Alignment))
        Assert.Equal(0, PendingAnswers())
    End Sub

    <Fact>
    Public Sub TextAndButtonColorStartAtTheTileColourAndKeepTheChosenOne()
        ' Black text on white, so the dialog's first two start colours are known.
        Dim f = Page2("page2.dat", Tile(1, "title", "Tile", "textcolor", "000000", "backcolor", "FFFFFF"))
        Dim opened As New List(Of Color)
        ' Three answers used in order: text colour red with OK, button colour blue with OK, then
        ' text colour green with Cancel.
        AnswerColour(Color.Red, True, opened)
        Choose(f, 1, f.TextColorToolStripMenuItem)
        AnswerColour(Color.Blue, True, opened)
        Choose(f, 1, f.ButtonColorToolStripMenuItem)
        AnswerColour(Color.Green, False, opened)
        Choose(f, 1, f.TextColorToolStripMenuItem)
        ' The third dialog opened with red, the colour chosen first, and Cancel kept it.
        Assert.Equal({Color.Black.ToArgb(), Color.White.ToArgb(), Color.Red.ToArgb()}, opened.Select(Function(c) c.ToArgb()).ToArray())
        ' Red is stored as "0000FF" and blue as "FF0000": the hex is written in OLE byte order,
        ' blue byte first.
        Assert.Equal({"0000FF", "FF0000"}, {ReadIni("page2.dat", "1", "textcolor"), ReadIni("page2.dat", "1", "backcolor")})
        Assert.Equal({"0000FF", "FF0000"}, {Cache("tcolor.dat")(73), Cache("color.dat")(73)})
        OnUi(Sub()
                 Assert.Equal(Color.Red.ToArgb(), StartTests.TileOf(f, 1).Style.ForeColor.Color.ToArgb())
                 Assert.Equal(Color.Blue.ToArgb(), StartTests.TileOf(f, 1).Style.BackColor1.Color.ToArgb())
             End Sub)
        Assert.Equal(0, PendingAnswers())
    End Sub

    <Fact>
    Public Sub SetToDefaultColorsTakesTheDefaultColours()
        Dim f = Page2("page2.dat", Tile(1, "title", "Tile", "textcolor", "000000", "backcolor", "00FF00"))
        Choose(f, 1, f.SetToDefaultColorsToolStripMenuItem)
        ' Both colours are replaced by the defaults from settings.dat; the tile's own colours are
        ' dropped.
        Assert.Equal({"FFFFFF", "800000"}, {ReadIni("page2.dat", "1", "textcolor"), ReadIni("page2.dat", "1", "backcolor")})
        Assert.Equal(ColorTranslator.FromOle(&H800000).ToArgb(), OnUi(Function() StartTests.TileOf(f, 1).Style.BackColor1.Color.ToArgb()))
    End Sub

    <Fact>
    Public Sub HideButtonHidesTheTileAndShowButtonShowsItAgain()
        Dim f = Page2("page2.dat", Tile(1, "title", "Tile"))
        ' The item reads Hide Button while the tile shows; hiding writes yes to the page file and
        ' the hide cache and blanks the tile.
        Assert.Equal("Hide Button", Choose(f, 1, f.HideButtonItem))
        Assert.Equal({"yes", "yes"}, {ReadIni("page2.dat", "1", "hidden"), Cache("hide.dat")(73)})
        Assert.Equal("", Titles(f, 1))
        ' The same item then reads Show Button and undoes all three.
        Assert.Equal("Show Button", Choose(f, 1, f.HideButtonItem))
        Assert.Equal({"no", "no"}, {ReadIni("page2.dat", "1", "hidden"), Cache("hide.dat")(73)})
        Assert.Equal("Tile", Titles(f, 1))
    End Sub

    <Fact>
    Public Sub IconItemsSetTheirIcon()
        Dim f = Page2("page2.dat", Tile(1, "title", "Tile", "icon", "5"))
        ' Items and codes are paired by position; the tile starts at icon 5 so the first choice,
        ' code 0, is a change.
        Dim items = {f.ToolStripMenuItem9, f.ToolStripMenuItem7, f.ToolStripMenuItem8, f.ToolStripMenuItem10, f.ToolStripMenuItem11, f.ToolStripMenuItem20, f.ToolStripMenuItem21}
        Dim codes = {0, 9, 10, 11, 12, 21, 22}
        For i As Integer = 0 To items.Length - 1
            Choose(f, 1, items(i))
            Assert.Equal({codes(i).ToString(), codes(i).ToString()}, {ReadIni("page2.dat", "1", "icon"), Cache("icons.dat")(73)})
            Dim code = codes(i)
            ' Code 0 means no background image; any other code uses the image of the picture box
            ' named small plus the code, searched anywhere on the form.
            OnUi(Sub() Assert.Same(If(code = 0, Nothing, CType(f.Controls.Find("small" & code, True)(0), PictureBox).Image), StartTests.TileOf(f, 1).Style.BackgroundImage))
        Next
    End Sub

    <Fact>
    Public Sub InsertAndDeleteMoveTheTilesBelow()
        Dim f = Page2("page2.dat", Tile(1, "title", "A", "commandline", "a.exe") & Tile(2, "title", "B", "commandline", "b.exe", "password", "pw") & Tile(3, "title", "C"))
        ' Insert at slot 1 moves A, B and C down one slot each with all their fields, leaving slot
        ' 1 empty.
        Choose(f, 1, f.InsertButtonToolStripMenuItem)
        Assert.Equal(",A,B,C", IniTitles("page2.dat", 1, 2, 3, 4))
        ' B's command line and password moved with it to slot 3.
        Assert.Equal({"b.exe", "pw"}, {ReadIni("page2.dat", "3", "commandline"), ReadIni("page2.dat", "3", "password")})
        Assert.Equal(",A,B,C", Titles(f, 1, 2, 3, 4))
        Dim asked As New List(Of String)
        ' Delete asks once; Yes removes slot 1 and moves the rest back up.
        ExpectMessage(DialogResult.Yes, asked)
        Choose(f, 1, f.ClearDeleteButtonToolStripMenuItem)
        Assert.Single(asked)
        Assert.Equal("A,B,C,", IniTitles("page2.dat", 1, 2, 3, 4))
        Assert.Equal("b.exe", ReadIni("page2.dat", "2", "commandline"))
        Assert.Equal("A,B,C,", Titles(f, 1, 2, 3, 4))
        ' The title cache follows: page 2 slots 1 to 4 are indexes 73 to 76.
        Assert.Equal({"A", "B", "C", ""}, Cache("title.dat").Skip(73).Take(4).ToArray())
    End Sub

    <Fact>
    Public Sub AlphabetizeSortsTheRunWithItsFields()
        Dim f = Page2("page2.dat", Tile(1, "title", "Carrot", "commandline", "c.exe") & Tile(2, "title", "Apple", "commandline", "a.exe") & Tile(3, "title", "Banana"))
        ' Alphabetize from slot 1 sorts the filled run 1 to 3 and carries each tile's other fields
        ' with its title.
        Choose(f, 1, f.AlphabetizeMenuItem20)
        Assert.Equal("Apple,Banana,Carrot", IniTitles("page2.dat", 1, 2, 3))
        ' Banana had no command line, so slot 2 ends empty while a.exe and c.exe moved with their
        ' titles.
        Assert.Equal({"a.exe", "", "c.exe"}, {ReadIni("page2.dat", "1", "commandline"), ReadIni("page2.dat", "2", "commandline"), ReadIni("page2.dat", "3", "commandline")})
        Assert.Equal("Apple,Banana,Carrot", Titles(f, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub FilePropertiesShowsTheTileTarget()
        Dim target = IO.Path.Combine(IO.Path.GetTempPath(), "ed-tile-props.txt")
        IO.File.WriteAllText(target, "123")
        ' The tile's command line points at a real file so the properties window has a target to
        ' describe.
        Dim f = Page2("page2.dat", Tile(1, "title", "Target", "commandline", target))
        Choose(f, 1, f.FilePropertiesToolStripMenuItem)
        Dim facts = OnUi(Function()
                             ' The properties window is found by its form name and its Facts
                             ' control read; it is then closed so no window outlives the test.
                             Dim shown = Application.OpenForms(Global.NativeStandIns.Shell32StandIns.PropertiesFormName)
                             Dim text = shown.Controls.Find("Facts", True)(0).Text
                             shown.Close()
                             Return text
                         End Function)
        Assert.Contains(target, facts)
    End Sub

    ' The slips mended in Delete and Alphabetize.

    <Fact>
    Public Sub DeleteOnTheLastButOneSlotMovesTheLastTileUp()
        ' Page 1 is checked afterwards to be untouched by a delete on page 18.
        Dim f = StartProgram("page1.dat", Tile(1, "title", "First"), "page18.dat", Tile(71, "title", "Y") & Tile(72, "title", "Z"))
        ' ButtonPage18 shows page 18, whose slots 71 and 72 are the last two of the page.
        OnUi(Sub() f.ButtonPage18.RaiseClick())
        ExpectMessage(DialogResult.Yes)
        Choose(f, 71, f.ClearDeleteButtonToolStripMenuItem)
        Assert.Equal("First", ReadIni("page1.dat", "1", "title"))
        ' Z moved up from slot 72 to 71 and slot 72 is empty.
        Assert.Equal("Z,", IniTitles("page18.dat", 71, 72))
        Assert.Equal("Z,", Titles(f, 71, 72))
    End Sub

    <Fact>
    Public Sub DeleteWithEverySlotBelowFullClearsTheLastSlot()
        ' Slots 70 to 72 are filled, so deleting 70 moves two tiles and must empty slot 72.
        Dim f = StartProgram("page18.dat", Tile(70, "title", "X") & Tile(71, "title", "Y") & Tile(72, "title", "Z"))
        OnUi(Sub() f.ButtonPage18.RaiseClick())
        ExpectMessage(DialogResult.Yes)
        Choose(f, 70, f.ClearDeleteButtonToolStripMenuItem)
        Assert.Equal("Y,Z,", IniTitles("page18.dat", 70, 71, 72))
        Assert.Equal("Y,Z,", Titles(f, 70, 71, 72))
        ' Page 18 slot 72 is index 17 × 72 + 72 = 1296, the last cache entry.
        Assert.Equal("", Cache("title.dat")(1296))
    End Sub

    <Fact>
    Public Sub DeleteWritesTheStartupCache()
        Dim f = Page2("page2.dat", Tile(1, "title", "At start", "launchatstartup", "yes"))
        Choose(f, 1, f.ClearDeleteButtonToolStripMenuItem)
        ' Delete clears the startup flag both in the page file and in its cache entry.
        Assert.Equal("no", ReadIni("page2.dat", "1", "launchatstartup"))
        Assert.Equal("", Cache("startups.dat")(73))
    End Sub

    <Fact>
    Public Sub AlphabetizeStopsAtTheEndOfThePage()
        ' Page 3 holds Z in slot 1, the slot right after page 2's last.
        Dim f = Page2("page2.dat", Tile(70, "title", "C") & Tile(71, "title", "A") & Tile(72, "title", "B"), "page3.dat", Tile(1, "title", "Z"))
        Choose(f, 70, f.AlphabetizeMenuItem20)
        ' Sorting from slot 70 stops at 72: slot 73 has no title in page2.dat, and page 3's Z is
        ' not pulled in.
        Assert.Equal("A,B,C,", IniTitles("page2.dat", 70, 71, 72, 73))
        Assert.Equal("A,B,C", Titles(f, 70, 71, 72))
        Assert.Equal("Z", ReadIni("page3.dat", "1", "title"))
    End Sub
End Class
