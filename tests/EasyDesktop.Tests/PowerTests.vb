''' <summary>
''' Tests the power, mail, web and find items, and holds the launch catcher the other test classes
''' share. Started puts logging shell scripts first on PATH, runs the action, waits for the expected
''' number of log lines and returns them sorted. Sorting makes the order of clicks irrelevant, and
''' Sorted orders the expected lines the same way. SetPreference writes settings.dat between clicks,
''' and the find tests read the pressed tile border through Marked.
''' </summary>
<Collection("program")>
Public Class PowerTests

    ''' <summary>
    ''' Runs action with a folder first on PATH that holds, for each command name, a script that
    ''' logs the name and its arguments (Mono's Process.Start finds a file of that name there, even
    ''' "ms-settings:x" or "https://host/x"). Returns the logged lines, sorted, once count came.
    ''' </summary>
    Friend Shared Function Started(ByVal names As String(), ByVal count As Integer, ByVal action As Action) As List(Of String)
        ' bin and the log are cleared first so scripts and lines from an earlier call cannot be
        ' counted.
        Dim bin = IO.Path.Combine(DataRoot, "bin"), log = IO.Path.Combine(DataRoot, "started.log")
        If IO.Directory.Exists(bin) Then IO.Directory.Delete(bin, True)
        IO.File.Delete(log)
        For Each name In names
            ' A name holding slashes becomes nested folders, so the folder is created from the
            ' script's own path rather than from bin.
            Dim script = IO.Path.Combine(bin, name)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(script))
            ' Each script appends its own name and its arguments. A command started with no
            ' arguments therefore logs its name plus a trailing space, which the Trim below
            ' removes.
            IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo """ & name & " $*"" >> '" & log & "'" & vbLf)
        Next
        ' chmod runs recursively so scripts in nested folders become executable too.
        Process.Start("/bin/chmod", "-R +x '" & bin & "'").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' PATH is prefixed, not replaced, so the scripts are found first while other tools still
        ' resolve.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            action()
            ' With count 0 nothing may start, so the loop waits its whole second to catch a late
            ' launch. Otherwise it stops once count lines exist, or after five seconds.
            Dim until = DateTime.Now.AddSeconds(If(count = 0, 1, 5))
            Do While (Not IO.File.Exists(log) OrElse IO.File.ReadAllLines(log).Length < count OrElse count = 0) AndAlso DateTime.Now < until
                Threading.Thread.Sleep(50)
            Loop
        Finally
            ' Restored even if the action throws, so later code sees the real PATH.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        ' No log means nothing started, giving an empty list rather than an error.
        Return If(IO.File.Exists(log), IO.File.ReadAllLines(log).Select(Function(l) l.Trim()).OrderBy(Function(l) l).ToList(), New List(Of String))
    End Function

    Friend Shared Function Sorted(ParamArray lines() As String) As List(Of String)
        Return lines.OrderBy(Function(l) l).ToList()
    End Function

    Private Shared Sub SetPreference(ByVal key As String, ByVal value As String)
        ' Writes straight into the data folder's settings file between clicks, with no restart.
        Global.NativeStandIns.Kernel32StandIns.WritePrivateProfileString("main", key, value, IO.Path.Combine(DataPath, "settings.dat"))
    End Sub

    ''' <summary>
    ''' The tiles of the current page with the pressed look of buttondown.
    ''' </summary>
    Private Shared Function Marked(ByVal f As Form1) As List(Of Integer)
        ' A tile counts as marked when any border side is set, and all 72 tile numbers are
        ' scanned.
        Return OnUi(Function() Enumerable.Range(1, 72).Where(Function(n) StartTests.TileOf(f, n).Style.BorderSide <> DevComponents.DotNetBar.eBorderSide.None).ToList())
    End Function

    Private Shared Function FindData() As String()
        ' Page 2 tile 5 and page 3 tile 2 contain "note", page 3 tile 3 contains it but is hidden,
        ' and page 1 has no match.
        Return {"settings.dat", "[main]" & vbCrLf & "lastpage=1" & vbCrLf,
                "page1.dat", Tile(1, "title", "Alpha"),
                "page2.dat", Tile(5, "title", "Notepad"),
                "page3.dat", Tile(2, "title", "My notes") & Tile(3, "title", "Notes hidden", "hidden", "yes")}
    End Function

    <Fact>
    Public Sub PowerMenuItemsHandTheirCommandsToTheShell()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' Seven clicks give seven lines; shutdown.exe and rundll32.exe each receive different
        ' arguments depending on the item.
        Dim lines = Started({"shutdown.exe", "rundll32.exe", "search-ms:"}, 7,
            Sub() OnUi(Sub()
                           For Each item In {f.ButtonItem21, f.ButtonItem2, f.ButtonItem35, f.ButtonItem39, f.ButtonItem22, f.ButtonItem38, f.ButtonItem36}
                               item.RaiseClick()
                           Next
                       End Sub))
        Assert.Equal(Sorted("shutdown.exe /s /t 0", "shutdown.exe /r /t 0", "rundll32.exe powrprof.dll,SetSuspendState",
                            "shutdown.exe /h", "rundll32.exe user32.dll,LockWorkStation", "shutdown.exe /l", "search-ms:"), lines)
    End Sub

    <Fact>
    Public Sub PowerButtonFollowsItsPreferenceAndTheDelayOne()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' With no shutdowns preference, the power button starts nothing within Started's
        ' one-second wait.
        Assert.Empty(Started({"shutdown.exe", "rundll32.exe"}, 0, Sub() OnUi(Sub() f.ButtonItem1.RaiseClick())))
        Dim lines = Started({"shutdown.exe", "rundll32.exe"}, 7,
            Sub()
                ' Each choice but Power menu starts one command, giving five lines. The last two
                ' lines come after delay is set, which turns /t 0 into /t 30.
                For Each choice In {"Turn off computer", "Lock computer", "Hibernate", "Sleep", "Log off user", "Power menu"}
                    SetPreference("shutdowns", choice)
                    OnUi(Sub() f.ButtonItem1.RaiseClick())
                Next
                SetPreference("delay", "yes")
                OnUi(Sub() f.ButtonItem21.RaiseClick())
                OnUi(Sub() f.ButtonItem2.RaiseClick())
            End Sub)
        Assert.Equal(Sorted("shutdown.exe /s /t 0", "rundll32.exe user32.dll,LockWorkStation", "shutdown.exe /h",
                            "rundll32.exe powrprof.dll,SetSuspendState", "shutdown.exe /l", "shutdown.exe /s /t 30", "shutdown.exe /r /t 30"), lines)
    End Sub

    <Fact>
    Public Sub MailAndWebOpenTheirPreferenceElseTheDefault()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' Before the preferences are set, the items open their default mail and web targets;
        ' afterwards each opens its preference.
        Dim lines = Started({"mailto:", "https://www.msn.com", "https://mail.example/inbox", "http://intranet.example"}, 4,
            Sub()
                OnUi(Sub() f.ButtonItem16.RaiseClick())
                OnUi(Sub() f.ButtonItem15.RaiseClick())
                SetPreference("mailover", "https://mail.example/inbox")
                SetPreference("webover", "http://intranet.example")
                OnUi(Sub() f.ButtonItem16.RaiseClick())
                OnUi(Sub() f.ButtonItem15.RaiseClick())
            End Sub)
        Assert.Equal(Sorted("mailto:", "https://www.msn.com", "https://mail.example/inbox", "http://intranet.example"), lines)
    End Sub

    <Fact>
    Public Sub FindShowsATileOnAnotherPageAndFindNextTheNextMatch()
        Dim f = StartProgram(FindData())
        ' From page 1, Find goes to the next page with a match and marks its tile, and Find Next
        ' continues to page 3.
        ExpectDialog1("note")
        OnUi(Sub() f.ButtonItem23.RaiseClick())
        Assert.Equal("Menu Page 2 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal({5}, Marked(f))
        OnUi(Sub() f.ButtonItem24.RaiseClick())
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal({2}, Marked(f))
    End Sub

    <Fact>
    Public Sub FindStartsAtTheCurrentPageWrapsSkipsHiddenTilesAndSaysWhenThereIsNoMatch()
        Dim data = FindData()
        data(1) = "[main]" & vbCrLf & "lastpage=3" & vbCrLf
        Dim f = StartProgram(data)
        Dim said As New List(Of String)
        ' Find Next before any Find asks as Find does; the search begins on the current page 3.
        OnUi(Sub() Global.EasyDesktop.Module1.lastsearchtext = "")
        ExpectDialog1("NOTE")
        OnUi(Sub() f.ButtonItem24.RaiseClick())
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal({2}, Marked(f))
        ' The search wraps from page 3 past page 1 to page 2, skipping the hidden tile on page 3.
        OnUi(Sub() f.ButtonItem24.RaiseClick())
        Assert.Equal("Menu Page 2 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal({5}, Marked(f))
        ExpectMessage(DialogResult.OK, said)
        ' A third Find Next finds nothing further and only shows a message. The failed Find that
        ' follows leaves page 2 showing too.
        OnUi(Sub() f.ButtonItem24.RaiseClick())
        ExpectDialog1("zzz")
        ExpectMessage(DialogResult.OK, said)
        OnUi(Sub() f.ButtonItem23.RaiseClick())
        Assert.Equal("Menu Page 2 - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal({"No more menu buttons contain ""NOTE"".", "No menu button contains ""zzz""."}, said)
    End Sub
End Class
