' Drives the Explore and Space menus and the folder items of a started program, and compares what
' they show or hand to the shell with what this machine or a prepared environment provides. Each
' test starts the program from a fresh settings file through the harness. It then does its clicks
' and popup opens inside OnUi, so they run on the UI thread. Shell launches are caught by
' PowerTests.Started, which returns the command lines its logging scripts received.
Imports DevComponents.DotNetBar

<Collection("program")>
Public Class ExploreTests

    ''' <summary>
    ''' Gathers the thirteen Space charts in order, so the Nth charted drive can be matched to the
    ''' Nth chart and the charts past the last drive can be checked as hidden and empty.
    ''' </summary>
    Private Shared Function Charts(ByVal f As Form1) As MicroChartItem()
        Return {f.MicroChart1, f.MicroChart2, f.MicroChart3, f.MicroChart4, f.MicroChart5, f.MicroChart6, f.MicroChart7,
                f.MicroChart8, f.MicroChart9, f.MicroChart10, f.MicroChart11, f.MicroChart12, f.MicroChart13}
    End Function

    ''' <summary>
    ''' Opening Explore lists the lettered drives that have a size, opening Space charts the ready
    ''' removable, fixed and RAM ones, and both drop what an earlier open showed. Mono names drives by
    ''' mount point, not letter, so under Linux both lists are empty.
    ''' </summary>
    <Fact>
    Public Sub ExploreAndSpaceListThisMachinesDrives()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' Both lists are built off the UI thread from the same DriveInfo data the menus read, so
        ' the expected order is letter order, A to Z.
        Dim listed As New List(Of String), charted As New List(Of String)
        For Each letter In "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            ' A letter with no drive, or a drive that throws when asked its size or readiness, is
            ' skipped and appears in neither list.
            Try
                Dim d As New IO.DriveInfo(letter)
                If d.TotalSize > 0 Then listed.Add("Drive " & letter)
                If d.IsReady And {2, 3, 6}.Contains(CInt(d.DriveType)) Then charted.Add("Drive " & letter)
            Catch
            End Try
        Next
        OnUi(Sub()
                 ' A visible item, a visible chart container and a leftover data point set up an
                 ' earlier state, so the asserts below can see that opening the popups resets it.
                 f.ButtonItem73.Visible = True
                 f.ItemContainer1.Visible = True
                 f.MicroChart1.DataPoints.Add(50)
                 f.ButtonItem14.RaisePopupOpen()
                 f.ButtonItem123.RaisePopupOpen()
                 ' Only the first seven characters, "Drive " plus the letter, are compared, so
                 ' whatever the menu adds after that is not checked.
                 Assert.Equal(listed, f.ButtonItem168.SubItems.Cast(Of BaseItem).Where(Function(i) i.Visible).Select(Function(i) Strings.Left(i.Text, 7)))
                 Dim shown = Charts(f).Where(Function(c) c.Parent.Visible).ToList()
                 ' There are only thirteen charts, so the expected drives are cut to that count.
                 Assert.Equal(charted.Take(13), shown.Select(Function(c) Strings.Left(c.Text, 7)))
                 ' Each shown chart's text must end in a new line with two bracketed amounts
                 ' joined by "of" and ending in "free".
                 Assert.All(shown, Sub(c) Assert.Matches("\n\( .+ \)  of  \( .+ \)  free$", c.Text))
                 ' Every chart whose container stays hidden must hold no data points, which also
                 ' covers the point added to MicroChart1 when no drive is charted.
                 Assert.Empty(Charts(f).Where(Function(c) Not c.Parent.Visible).SelectMany(Function(c) c.DataPoints))
             End Sub)
    End Sub

    <Fact>
    Public Sub AChartClickedShowsThePropertiesOfItsDrive()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' A folder stands in for the first drive, filled in as the Space scan fills it.
        Dim drive = IO.Directory.CreateDirectory(IO.Path.Combine(DataRoot, "drive1")).FullName
        ' The slot is set after the popup has opened, so the folder is what the chart click below
        ' finds in spacedrives(1).
        Dim facts = OnUi(Function()
                             f.ButtonItem123.RaisePopupOpen()
                             Module1.spacedrives(1) = drive
                             f.ItemContainer1.Visible = True
                             f.MicroChart1.DataPoints.AddRange({40, 60})
                             f.MicroChart1.Text = "Drive 1"
                             ' Clicking the chart's view opens a properties window, found under
                             ' the form name Shell32StandIns gives. Its Facts text is read, then
                             ' the window is closed before returning so no window is left open for
                             ' the next test.
                             f.MicroChart1.View.PerformClick()
                             Dim shown = Application.OpenForms(Global.NativeStandIns.Shell32StandIns.PropertiesFormName)
                             Dim text = shown.Controls("Facts").Text
                             shown.Close()
                             Return text
                         End Function)
        ' The facts must begin with the folder's full path, which ties the clicked chart to the
        ' first spacedrives slot.
        Assert.StartsWith("Path: " & drive, facts)
    End Sub

    ''' <summary>
    ''' Mono takes the Music folder from user-dirs.dirs in XDG_CONFIG_HOME, TEMP and
    ''' ProgramFiles(x86) from the environment: each is pointed at a logging script.
    ''' </summary>
    <Fact>
    Public Sub FolderItemsHandTheirFoldersToTheShellButNotInKioskMode()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' bin is the folder PowerTests.Started fills with scripts, so each folder path given below
        ' points at one of its logging scripts.
        Dim bin = IO.Path.Combine(DataRoot, "bin"), dirs = IO.Path.Combine(DataRoot, "user-dirs.dirs")
        IO.File.WriteAllText(dirs, "XDG_MUSIC_DIR=""" & bin & "/Music""" & vbLf)
        ' The real values are saved for the Finally block, because environment variables are
        ' process-wide and later tests run in the same process.
        Dim temp = Environment.GetEnvironmentVariable("TEMP"), x86 = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
        Environment.SetEnvironmentVariable("TEMP", bin & "/TEMP")
        Environment.SetEnvironmentVariable("ProgramFiles(x86)", bin & "/x86")
        ' Each name becomes a logging script; names(4) and names(5) are reused as expected lines
        ' because those items log their command with no arguments.
        Dim names = {"Music", "TEMP", "x86", "explorer.exe", "shell:::{645FF040-5081-101B-9F08-00AA002F954E}", "shell:::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"}
        Try
            ' Six clicks must give six lines. Music, TEMP and x86 show each folder item started
            ' its path directly, and explorer.exe arrives with its /e argument.
            Assert.Equal(PowerTests.Sorted("Music", "TEMP", "x86", "explorer.exe /e,::{20D04FE0-3AEA-1069-A2D8-08002B30309D}", names(4), names(5)),
                         PowerTests.Started(names, 6, Sub() OnUi(Sub()
                                                                     For Each item In {f.ButtonItem28, f.ButtonItem68, f.ButtonItem126, f.ButtonItem98, f.ButtonItem67, f.ButtonItem64}
                                                                         item.RaiseClick()
                                                                     Next
                                                                 End Sub)))
            ' With kiosk set, four of the same items are clicked again, and Started waits its
            ' whole second for zero lines, so any launch makes the list non-empty.
            Module1.kiosk = 1
            Assert.Empty(PowerTests.Started(names, 0, Sub() OnUi(Sub()
                                                                     For Each item In {f.ButtonItem28, f.ButtonItem68, f.ButtonItem67, f.ButtonItem64}
                                                                         item.RaiseClick()
                                                                     Next
                                                                 End Sub)))
        Finally
            ' Restored even when an assert fails, so later tests see the process's own TEMP and
            ' ProgramFiles(x86).
            Environment.SetEnvironmentVariable("TEMP", temp)
            Environment.SetEnvironmentVariable("ProgramFiles(x86)", x86)
            IO.File.Delete(dirs)
        End Try
    End Sub
End Class
