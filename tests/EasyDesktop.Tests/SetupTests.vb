' Drives the program's setup features end to end: the Preferences window, the startup shortcut,
' the admin lock, backup and restore, and the close guard. Each test starts the program over a
' prepared data folder and queues answers for the windows and dialogs it expects. Each answer is
' queued before the toolbar click that opens its window, and the click runs on the UI thread. The
' test then checks the form, the module fields and the stored settings. ExpectFile and
' ExpectPreferences fill a window the way a user would. Several tests call Restart to prove that
' what was stored is read again at the next start.
Imports System.IO

<Collection("program")>
Public Class SetupTests

    ''' <summary>
    ''' Picks the greeting the program should show for the current hour: before 13:00 the morning
    ''' text, before 19:00 the afternoon text, otherwise the evening text; at 18:59 it returns a, at
    ''' 19:00 it returns e.
    ''' </summary>
    Private Shared Function Greeting(ByVal m As String, ByVal a As String, ByVal e As String) As String
        Dim h = DateTime.Now.Hour
        Return If(h < 13, m, If(h < 19, a, e))
    End Function

    ''' <summary>A value of settings.dat [main].</summary>
    Private Shared Function Setting(ByVal key As String) As String
        Return ReadIni("settings.dat", "main", key)
    End Function

    ''' <summary>
    ''' Answers the next file dialog as a user does: types the path and presses Save/Open (under Mono
    ''' a file dialog closed through its DialogResult gives Cancel).
    ''' </summary>
    Private Shared Sub ExpectFile(ByVal name As String)
        ' Finds the editable combo box (the file-name box) and the Save or Open button by their
        ' style and text; First throws if the dialog has neither, so a changed dialog fails the
        ' test here.
        Expect(Function(w)
                   w.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                   w.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick()
                   Return True
               End Function)
    End Sub

    ''' <summary>Answers the next Preferences window: edit its SimpleProperties, then press the button.</summary>
    Private Shared Sub ExpectPreferences(ByVal edit As Action(Of SimpleProperties), ByVal ok As Boolean)
        ' Returns False for any window that is not Preferences, and True once it has edited the
        ' grid's object and pressed OK or Cancel.
        Expect(Function(w)
                   Dim p = TryCast(w, Preferences)
                   If p Is Nothing Then Return False
                   ' Edits go straight into the object the property grid shows before any button
                   ' is pressed, so OK sees them and Cancel has to discard them.
                   edit(CType(p.PropertyGrid1.SelectedObject, SimpleProperties))
                   If ok Then p.OK_Button.PerformClick() Else p.Cancel_Button.PerformClick()
                   Return True
               End Function)
    End Sub

    <Fact>
    Public Sub PreferencesAreStoredAppliedAndReadAtTheNextStart()
        ' Page 2 is named Tools so that, once the start page is set to 2, the window title after a
        ' restart reads "Tools - EasyDesktop 10".
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "page2name=Tools" & vbCrLf, "page2.dat", Tile(1, "title", "Tools tile"))
        ExpectPreferences(Sub(p)
                              p.morning = "Morning!" : p.afternoon = "Afternoon!" : p.evening = "Evening!"
                              p.thestartuppage = "2" : p.cornerdelay = "3 seconds" : p.macrodelays = "2 seconds"
                          End Sub, True)
        ' ButtonItem100 opens Preferences; the answer queued above fills it and presses OK.
        OnUi(Sub() f.ButtonItem100.RaiseClick())
        ' Zero pending answers means the Preferences window really opened and took the answer.
        Assert.Equal(0, PendingAnswers())
        ' Computed from the clock here, so it matches the hour the program used just before.
        Dim expected = Greeting("Morning!", "Afternoon!", "Evening!")
        Assert.Equal(expected, OnUi(Function() f.LabelItem5.Text))
        ' The "3 seconds" choice is expected in the module field as 6, and the same is checked
        ' again after the restart.
        Assert.Equal(6, OnUi(Function() Global.EasyDesktop.Module1.cornerdelay))
        Assert.Equal("2 seconds", Setting("macrodelay"))
        ' kioskmode was never set in this test, yet saving writes it as "no".
        Assert.Equal("no", Setting("kioskmode"))

        ' Restart reads settings.dat afresh: the title shows page 2's name because the start page
        ' is now 2.
        f = Restart()
        OnUi(Sub()
                 Assert.Equal("Tools - EasyDesktop 10", f.Text)
                 Assert.Equal(expected, f.LabelItem5.Text)
                 Assert.Equal(6, Global.EasyDesktop.Module1.cornerdelay)
             End Sub)
        ' The window shows what is stored; Cancel stores nothing.
        Dim shown As String = Nothing
        Dim lists As String = Nothing
        ' Each option row's drop-down offers its own list, whichever row the grid read last.
        Dim Choices = Function(name As String)
                          ' Exactly one Preferences form must be open, or Single throws.
                          Dim grid = Application.OpenForms.OfType(Of Preferences)().Single().PropertyGrid1
                          Dim row = grid.SelectedGridItem
                          ' Climbs from whatever row is selected up to the root, then searches the
                          ' properties under each category for the named one.
                          Do While row.Parent IsNot Nothing : row = row.Parent : Loop
                          row = row.GridItems.Cast(Of GridItem)().SelectMany(Function(c) c.GridItems.Cast(Of GridItem)()).First(Function(r) r.PropertyDescriptor.Name = name)
                          ' The converter gets the row itself as context, so the values come from
                          ' that row's own property and not from the row the grid read last.
                          Return String.Join(",", row.PropertyDescriptor.Converter.GetStandardValues(CType(row, ComponentModel.ITypeDescriptorContext)).Cast(Of String)())
                      End Function
        ExpectPreferences(Sub(p)
                              shown = p.morning & "|" & p.thestartuppage & "|" & p.cornerdelay & "|" & p.macrodelays & "|" & p.enablespecialchar
                              lists = Choices("thestartuppage") & "|" & Choices("cornerdelay")
                              p.morning = "Not kept"
                          End Sub, False)
        OnUi(Sub() f.ButtonItem100.RaiseClick())
        ' The second window showed the stored values; enablespecialchar reads True though this
        ' test never set it.
        Assert.Equal("Morning!|2|3 seconds|2 seconds|True", shown)
        Assert.Equal("Remember last,1,2,3,4,5,6,7,8,9,10,11,12,13,14,15,16,17,18|1 second,2 seconds,3 seconds,4 seconds", lists)
        ' Cancel discarded the "Not kept" edit.
        Assert.Equal("Morning!", Setting("morning"))
    End Sub

    <Fact>
    Public Sub LoadAtStartupMakesAndRemovesTheStartupShortcut()
        ' An empty [main] section: nothing about startup is stored beforehand.
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' Mono has no Startup folder: the desktop's autostart folder in XDG_CONFIG_HOME stands for it.
        Dim link = Path.Combine(DataRoot, "autostart", "EasyDesktop.lnk")
        ' Turning loadatstart on and pressing OK must write a shortcut file with a line naming the
        ' running executable as TargetPath.
        ExpectPreferences(Sub(p) p.loadatstart = True, True)
        OnUi(Sub() f.ButtonItem100.RaiseClick())
        Assert.Contains("TargetPath=" & OnUi(Function() Application.ExecutablePath), File.ReadAllLines(link))
        ' Turning it off and pressing OK again removes the file.
        ExpectPreferences(Sub(p) p.loadatstart = False, True)
        OnUi(Sub() f.ButtonItem100.RaiseClick())
        Assert.False(File.Exists(link))
    End Sub

    <Fact>
    Public Sub LockWithPasswordHidesSetupAndUnlocksOnlyWithIt()
        ' The stored kiosk message is the text the locked form is expected to show.
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "kioskmode=yes" & vbCrLf & "kioskmessage=Ask at the desk" & vbCrLf)
        Dim asked As New List(Of String)
        ' Two different entries are refused; two equal ones are stored.
        ExpectDialog1("one") : ExpectDialog1("two") : ExpectMessage(DialogResult.OK)
        ' ButtonItem120 asks for the password twice; with "one" then "two" it shows a message and
        ' stores nothing, so adminpassword stays empty.
        OnUi(Sub() f.ButtonItem120.RaiseClick())
        Assert.Equal("", Setting("adminpassword"))
        ' asked records both requests; only the second request's record is checked.
        ExpectDialog1("pw", asked) : ExpectDialog1("pw", asked)
        OnUi(Sub() f.ButtonItem120.RaiseClick())
        Assert.Equal("pw", Setting("adminpassword"))
        Assert.EndsWith("|True", asked(1))

        ' ButtonItem119 switches the lock on, and the restart proves the locked state is stored
        ' and read at start.
        OnUi(Sub() f.ButtonItem119.RaiseClick())
        f = Restart()
        ' Locked means setup items 100, 119 and 13 are hidden while unlock item 116 and the
        ' message label are shown.
        Dim locked = Function() OnUi(Function() Not f.ButtonItem100.Visible And Not f.ButtonItem119.Visible And Not f.ButtonItem13.Visible And
                                               f.ButtonItem116.Visible And f.LabelItem6.Visible And f.LabelItem6.Text = "Ask at the desk")
        Assert.True(locked())
        OnUi(Sub()
                 ' Showing the context menu while locked must leave it closed.
                 f.ContextMenuStrip1.Show(f, New Point(50, 50))
                 Assert.False(f.ContextMenuStrip1.Visible)
             End Sub)

        Dim said As New List(Of String)
        ' A wrong unlock entry gives exactly one message and the form stays locked.
        ExpectDialog1("wrong") : ExpectMessage(DialogResult.OK, said)
        OnUi(Sub() f.ButtonItem116.RaiseClick())
        Assert.True(locked())
        Assert.Single(said)

        ' The right password unlocks: setup items return, the unlock item and message hide, kiosk
        ' drops to 0 and "locked=no" is stored.
        ExpectDialog1("pw")
        OnUi(Sub() f.ButtonItem116.RaiseClick())
        OnUi(Sub()
                 Assert.True(f.ButtonItem100.Visible And f.ButtonItem13.Visible And Not f.ButtonItem116.Visible And Not f.LabelItem6.Visible)
                 Assert.Equal(0, Global.EasyDesktop.Module1.kiosk)
             End Sub)
        Assert.Equal("no", Setting("locked"))
        Assert.Equal(0, PendingAnswers())
    End Sub

    <Fact>
    Public Sub BackupThenRestoreBringsTheDataBack()
        ' The name Home and tile 1's title Mail are the data that must come back after the
        ' restore.
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "page1name=Home" & vbCrLf, "page1.dat", Tile(1, "title", "Mail"))
        Dim zip = Path.Combine(DataRoot, "backup.zip")
        ' Any older archive is deleted first, so the existence check proves this backup wrote it.
        File.Delete(zip)
        ExpectFile(zip)
        ExpectMessage(DialogResult.OK)
        ' ButtonItem113 backs up: the file answer picks the archive, then OK dismisses the closing
        ' message.
        OnUi(Sub() f.ButtonItem113.RaiseClick())
        Assert.True(File.Exists(zip))

        ' The page name is changed and the title cache removed, so the restart can only show Home
        ' and Mail if the restore put them back.
        File.WriteAllText(Path.Combine(DataPath, "settings.dat"), "[main]" & vbCrLf & "page1name=Changed" & vbCrLf)
        File.Delete(Path.Combine(DataPath, "title.dat"))
        ExpectFile(zip)
        ExpectMessage(DialogResult.Yes)
        ExpectMessage(DialogResult.OK)
        ' ButtonItem112 restores; the answers are used in order: the file, Yes to the
        ' confirmation, then OK.
        OnUi(Sub() f.ButtonItem112.RaiseClick())
        Assert.Equal(0, PendingAnswers())
        f = Restart()
        Assert.Equal("Home - EasyDesktop 10", OnUi(Function() f.Text))
        Assert.Equal("Mail", OnUi(Function() StartTests.TileOf(f, 1).Text))
    End Sub

    <Fact>
    Public Sub ClosingIsRefusedWhilePreventExitIsOn()
        ' With preventexit stored, Close is refused while the lock from ButtonItem119 is on and
        ' accepted once ButtonItem116 unlocks.
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "preventexit=yes" & vbCrLf)
        OnUi(Sub() f.ButtonItem119.RaiseClick())
        OnUi(Sub() f.Close())
        Assert.False(OnUi(Function() f.IsDisposed))
        ' An empty entry is answered, matching the adminpassword left unset in this data.
        ExpectDialog1("")
        OnUi(Sub() f.ButtonItem116.RaiseClick())
        OnUi(Sub() f.Close())
        Assert.True(OnUi(Function() f.IsDisposed))
    End Sub
End Class
