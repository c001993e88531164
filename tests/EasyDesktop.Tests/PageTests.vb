' Checks the page menu of a started program: renaming, passwording, swapping, colouring and
' clearing pages. Each change is checked both on screen and in the INI files written under
' DataPath. Dialog answers are queued with ExpectDialog1 or ExpectMessage before the click that
' opens them, because the harness timer answers modal windows in queue order while the click waits
' on the UI thread. ReadIni reads settings.dat and the pageN.dat files the way the program does,
' and Restart reloads from what was written to show that values persist.
Imports DevComponents.DotNetBar

<Collection("program")>
Public Class PageTests

    ''' <summary>
    ''' Pages 2 and 5 have names and colours so a swap or clear has something to move. A page with
    ''' no name shows as "Menu Page" and its number.
    ''' </summary>
    Private Shared Function Settings() As String
        Return "[main]" & vbCrLf & "page2name=Tools" & vbCrLf & "page2color=FF8080" & vbCrLf & "page5name=Games" & vbCrLf & "page5color=80FF80" & vbCrLf
    End Function

    ''' <summary>
    ''' Reads a tile's text on the UI thread, finding the tile by number through StartTests.TileOf.
    ''' </summary>
    Private Shared Function TileText(ByVal f As Form1, ByVal n As Integer) As String
        Return OnUi(Function() StartTests.TileOf(f, n).Text)
    End Function

    Private Shared Sub Click(ByVal item As BaseItem)
        OnUi(Sub() item.RaiseClick())
    End Sub

    <Fact>
    Public Sub RenamedPasswordedPageKeepsBothAfterARestart()
        Dim f = StartProgram("settings.dat", Settings())
        Dim seen As New List(Of String)
        ' ButtonItem7 switches to page 4 first, and the rename and password prompts then name page
        ' 4 as the current page.
        Click(f.ButtonItem7)
        ' Each answer is queued before the click that opens its dialog, since that click does not
        ' return until the harness has answered.
        ExpectDialog1("Letters", seen)
        Click(f.ButtonItem34)
        ExpectDialog1("pw", seen)
        Click(f.ButtonItem33)
        ' seen records title, prompt and whether input is masked: the name box does not mask, the
        ' password box does.
        Assert.Equal({"Page Name|Enter a name for page 4:|False", "Page Password|Enter a password for page 4 (blank for none):|True"}, seen)
        OnUi(Sub()
                 Assert.Equal("Letters - EasyDesktop 10", f.Text)
                 Assert.Equal("Letters", f.ButtonItem104.Text)
                 Assert.Equal("Letters", f.ButtonItem7.Tooltip)
             End Sub)
        Assert.Equal("Letters", ReadIni("settings.dat", "main", "page4name"))
        Assert.Equal("pw", ReadIni("settings.dat", "main", "page4password"))

        ' Clicking ButtonItem4 before the restart means that reaching the page again through
        ' ButtonItem104 must ask for the stored password, recorded as seen(2).
        Click(f.ButtonItem4)
        f = Restart()
        Assert.Equal("Letters", OnUi(Function() f.ButtonItem104.Text))
        ExpectDialog1("pw", seen)
        Click(f.ButtonItem104)
        Assert.Equal("Password|Please enter password:|True", seen(2))
        Assert.Equal("Letters - EasyDesktop 10", OnUi(Function() f.Text))
    End Sub

    <Fact>
    Public Sub NameIsKeptOnCancelOrBlankAndABlankPasswordRemovesIt()
        ' Page 2 starts with a password so that a blank answer can later be seen removing it.
        Dim f = StartProgram("settings.dat", Settings() & "page2password=pw" & vbCrLf)
        Dim texts As New List(Of String)
        ' Cancel on the name box changes nothing. A blank name then brings exactly one message
        ' box, counted in texts, and the page keeps its old title.
        ExpectDialog1(Nothing)
        Click(f.ButtonItem34)
        ExpectDialog1("")
        ExpectMessage(DialogResult.OK, texts)
        Click(f.ButtonItem34)
        Assert.Equal(1, texts.Count)
        Assert.Equal("Menu Page 1 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal("Menu Page 1", OnUi(Function() f.ButtonItem101.Text))

        ExpectDialog1("pw")
        ' Going to page 2 asks for its password, answered with pw.
        Click(f.ButtonItem5)
        ' The box closed by its window (not OK, not Cancel) leaves the password as it was.
        Expect(Function(box)
                   box.Close()
                   Return True
               End Function)
        ' Closing the password box this way leaves pw both in settings.dat and in
        ' Module1.pagepasswords.
        Click(f.ButtonItem33)
        Assert.Equal("pw", ReadIni("settings.dat", "main", "page2password"))
        Assert.Equal("pw", OnUi(Function() Global.EasyDesktop.Module1.pagepasswords(2)))
        ExpectDialog1("")
        ' A blank answer writes an empty page2password, so leaving and returning to page 2 below
        ' needs no prompt. PendingAnswers of zero proves no queued answer was left unused.
        Click(f.ButtonItem33)
        Assert.Equal("", ReadIni("settings.dat", "main", "page2password"))
        Click(f.ButtonItem4)
        Click(f.ButtonItem5)
        Assert.Equal("Tools - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal(0, PendingAnswers())
    End Sub

    <Fact>
    Public Sub SwapsPagesTwoAndFive()
        ' Tile 1 of each page file is titled after its page so the swap can be traced through the
        ' tiles.
        Dim f = StartProgram("settings.dat", Settings(), "page2.dat", Tile(1, "title", "Two"), "page5.dat", Tile(1, "title", "Five"))
        Click(f.ButtonItem5)
        ' Target 5 is typed while page 2 is shown, and the confirmation is answered Yes.
        ExpectDialog1("5")
        ExpectMessage(DialogResult.Yes)
        Click(f.ButtonItem138)
        Assert.Equal("Games - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal("Five", TileText(f, 1))
        Assert.Equal({"Games", "Tools"}, OnUi(Function() {f.ButtonItem102.Text, f.ButtonItem105.Text}))
        ' Name, colour and tile data all move: page 2 now holds what page 5 had, and page 5 holds
        ' what page 2 had.
        Assert.Equal({"Games", "80FF80", "Five"}, {ReadIni("settings.dat", "main", "page2name"), ReadIni("settings.dat", "main", "page2color"), ReadIni("page2.dat", "1", "title")})
        Assert.Equal({"Tools", "FF8080", "Two"}, {ReadIni("settings.dat", "main", "page5name"), ReadIni("settings.dat", "main", "page5color"), ReadIni("page5.dat", "1", "title")})
        Click(f.ButtonItem8)
        Assert.Equal("Two", TileText(f, 1))
        ' Stored colours are compared as OLE values, which is how ColorTranslator.FromOle reads
        ' the FF8080 of page 5.
        Assert.Equal(ColorTranslator.FromOle(&HFF8080).ToArgb(), OnUi(Function() f.BackColor.ToArgb()))

        ' Page 6 was never written: its empty page file comes here, these tiles go there.
        ExpectDialog1("6")
        ExpectMessage(DialogResult.Yes)
        ' From page 5, a swap with page 6 empties page 5's tile 1 and moves Two into page6.dat.
        Click(f.ButtonItem138)
        Assert.Equal({"", "Two"}, {ReadIni("page5.dat", "1", "title"), ReadIni("page6.dat", "1", "title")})
        Assert.Equal("", TileText(f, 1))
    End Sub

    <Fact>
    Public Sub SwapRefusesBadEntriesAndTakesPageOne()
        Dim f = StartProgram("settings.dat", Settings() & "page4password=pw" & vbCrLf, "page1.dat", Tile(1, "title", "One"), "page3.dat", Tile(1, "title", "Three"))
        Click(f.ButtonItem6)
        Dim said As New List(Of String)
        ' Each of these seven entries must bring exactly one message, collected in said, and must
        ' leave page3.dat untouched.
        For Each entry In {"", "x", "7 7", "0", "19", "3", "4"}
            ExpectDialog1(entry)
            ExpectMessage(DialogResult.OK, said)
            Click(f.ButtonItem138)
        Next
        ' Cancel brings no message, so said stays at seven and no queued answer is left over.
        ExpectDialog1(Nothing)
        Click(f.ButtonItem138)
        Assert.Equal(7, said.Count)
        Assert.Equal(0, PendingAnswers())
        Assert.Equal("Three", ReadIni("page3.dat", "1", "title"))
        ' Page one is a valid target: its tiles swap with page 3's both in the files and on
        ' screen.
        ExpectDialog1("1")
        ExpectMessage(DialogResult.Yes)
        Click(f.ButtonItem138)
        Assert.Equal({"One", "Three"}, {ReadIni("page3.dat", "1", "title"), ReadIni("page1.dat", "1", "title")})
        Assert.Equal("One", TileText(f, 1))
    End Sub

    <Fact>
    Public Sub DefaultBackgroundColorMakesThePageFollowTheDefault()
        ' Tile 1 of page 2 is hidden, yet its style still takes the default colour checked below.
        Dim f = StartProgram("settings.dat", Settings() & "defaultpagecolor=00FF00" & vbCrLf, "page2.dat", Tile(1, "title", "Hid", "hidden", "yes"))
        Click(f.ButtonItem5)
        ' Following the default colour takes the page's own key out of settings.dat, shown by an
        ' empty page2color.
        Click(f.ButtonItem174)
        Dim green = ColorTranslator.FromOle(&HFF00).ToArgb()
        Assert.Equal(green, OnUi(Function() f.BackColor.ToArgb()))
        Assert.Equal(green, OnUi(Function() StartTests.TileOf(f, 1).Style.BackColor1.Color.ToArgb()))
        Assert.Equal("", ReadIni("settings.dat", "main", "page2color"))

        ' With no default page colour the page takes the window's own colour, as at start.
        IO.File.WriteAllText(IO.Path.Combine(DataPath, "settings.dat"), Settings())
        ' settings.dat is rewritten without defaultpagecolor, and the program is restarted so it
        ' reads the change.
        f = Restart()
        Click(f.ButtonItem5)
        Click(f.ButtonItem174)
        Assert.Equal(Control.DefaultBackColor.ToArgb(), OnUi(Function() f.BackColor.ToArgb()))
        ' Leaving and returning to page 2 shows the page keeps the window colour rather than a
        ' stored one.
        Click(f.ButtonItem8)
        Click(f.ButtonItem5)
        Assert.Equal(Control.DefaultBackColor.ToArgb(), OnUi(Function() f.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub ClearPageEmptiesTilesAndNameOnlyOnYes()
        ' Page 2's tile also has a commandline, so clearing can be seen removing every key. Page 3
        ' is there to show that other pages are left alone.
        Dim f = StartProgram("settings.dat", Settings(), "page2.dat", Tile(1, "title", "Two", "commandline", "x"), "page3.dat", Tile(1, "title", "Three"))
        Click(f.ButtonItem5)
        ' No leaves the tile as it was. Only Yes clears the tile and the page name, and the title
        ' and menu fall back to "Menu Page 2".
        ExpectMessage(DialogResult.No)
        Click(f.ButtonItem111)
        Assert.Equal("Two", TileText(f, 1))
        ExpectMessage(DialogResult.Yes)
        Click(f.ButtonItem111)
        Assert.Equal({"", "Menu Page 2 - EasyDesktop 10", "Menu Page 2"}, OnUi(Function() {StartTests.TileOf(f, 1).Text, f.Text, f.ButtonItem102.Text}))
        Assert.Equal({"", "", "Menu Page 2", "Three"}, {ReadIni("page2.dat", "1", "title"), ReadIni("page2.dat", "1", "commandline"), ReadIni("settings.dat", "main", "page2name"), ReadIni("page3.dat", "1", "title")})
        ' Restart shows the cleared tile was written to page2.dat, not only blanked on screen.
        f = Restart()
        Assert.Equal("", TileText(f, 1))
    End Sub
End Class
