' Shared state and helpers for a paged launcher of 18 pages with 72 entries each, numbered 1 to
' 1296 across all pages. Each page's full settings live in INI-style files page1.dat to page18.dat
' under mainpath, with one section per slot named "1" to "72", and global options live in
' settings.dat. rebuildcache fills the module arrays from those files, and loadmenu fills them
' from binary dump files that dropmenuitem writes, so Form1 can label buttons from menutitle
' without rereading the files. launch, clearitem and dropmenuitem turn an entry number into a page
' file and slot, then read or rewrite that slot. launch also asks for passwords through
' getpagepassword, starts the target through the shell and can replay a keystroke macro
' afterwards. Callers pass inputs through globals such as launchwhat, startuplaunch, dropsource,
' droptarget2, sorting and currentpage, which must be set before the call.
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Shell
Imports Microsoft.WindowsAPICodePack.Shell.PropertySystem
Imports System.Security.Principal
Imports System.Media
Imports System.DirectoryServices
Imports System.Threading
Imports System.ComponentModel

Module Module1
    ''' <summary>
    ''' Win32 known-folder lookup: rfid names the folder by GUID, and when the result is zero
    ''' (success), np points at a native wide-character path string.
    ''' </summary>
    <DllImport("shell32", EntryPoint:="SHGetKnownFolderPath")>
    Public Function SHGetKnownFolderPath(ByRef rfid As Guid, ByVal dwFlags As UInt32, ByVal hToken As IntPtr, ByRef np As IntPtr) As Integer
    End Function

    Public fontsizeoverride As String
    Public overridesize As Integer
    Public istrial, isloading As Integer
    ''' <summary>
    ''' Character that showcharpopup puts on the clipboard and sends as a keystroke. clearitem
    ''' declares a local of the same name, which hides this field inside that routine, so clearing
    ''' an entry leaves this value unchanged.
    ''' </summary>
    Public thischar As String
    Public globaltitleposition As Integer
    Public resizethismanytimes As Integer
    ''' <summary>
    ''' Set to 1 by lockdown when settings.dat has forcefull=yes, and reset to 0 by unlockdown.
    ''' While it is 1, launch skips the minatlaunch setting, so the launcher is not minimized after
    ''' starting a program.
    ''' </summary>
    Public forcefullscreen As Integer
    Public cornerdelay As Integer
    ''' <summary>
    ''' Set to 1 by lockdown when kioskmode=yes. unlockdown reads it to decide whether to call
    ''' Form1.disablekiosk, and neither routine here sets it back to 0.
    ''' </summary>
    Public kiosk As Integer
    ''' <summary>
    ''' 1 when settings.dat held preventexit=yes the last time lockdown ran, otherwise 0. unlockdown
    ''' clears it.
    ''' </summary>
    Public preventexitnow As Integer
    ''' <summary>
    ''' Column (1 to 4) chosen by the digit keys in Form1's key handler. With A = 1, the entry
    ''' number is letter + 18 × (column − 1) + 72 × (page − 1). For example, column 4, letter B on
    ''' page 1 gives 2 + 54 = 56.
    ''' </summary>
    Public keyboardlaunchcolumn As Integer
    ''' <summary>
    ''' An upper bound of 18 gives indexes 0 to 18, so page numbers 1 to 18 can be used as indexes
    ''' directly.
    ''' </summary>
    Public pagenames(18) As String
    Public pagepasswords(18) As String
    Public spacedrives(13) As String
    ''' <summary>
    ''' Per-entry cache with one slot per button across all pages. Entry n is on page (n − 1) \ 72 +
    ''' 1 at slot (n − 1) Mod 72 + 1. For example, 165 is page 3, slot 21. rebuildcache fills
    ''' indexes 1 to 1296 (18 × 72) and leaves index 0 unused.
    ''' </summary>
    Public menutitle(1296) As String
    ''' <summary>
    ''' Colours are kept as the strings read from the page files. clearitem fills them from the
    ''' defaulttext and defaultback settings.
    ''' </summary>
    Public menutextcolor(1296) As String
    Public menubackcolor(1296) As String
    ''' <summary>
    ''' Holds each entry's center key. rebuildcache defaults it to "no" and clearitem resets it to
    ''' "no".
    ''' </summary>
    Public menucenter(1296) As String
    Public descriptions(1296) As String
    ''' <summary>
    ''' startups, icons and menuhide hold the launchatstartup, icon and hidden keys. When a key is
    ''' missing, rebuildcache stores "no", "0" and "no".
    ''' </summary>
    Public startups(1296) As String
    Public icons(1296) As String
    Public menuhide(1296) As String
    ''' <summary>
    ''' Page shown, expected to be 1 to 18. Several routines turn it into an entry offset of
    ''' (currentpage − 1) × 72, with one branch per page. Any other value matches no branch, so the
    ''' offset stays 0 or the page file is left unset.
    ''' </summary>
    Public currentpage As Integer
    ''' <summary>
    ''' Entry number last checked by checkpassword: the tile plus the current page's offset.
    ''' </summary>
    Public currentitem As Integer
    Public whichbutton As Integer
    Public editwhichbutton As Integer
    ''' <summary>
    ''' Entry number (1 to 1296) that launch runs. Callers set it before calling launch.
    ''' </summary>
    Public launchwhat As Integer
    Public pagescolors(18) As String
    Public lastfindbox As String
    Public iswindows10 As Integer
    ''' <summary>
    ''' Re-entry flag for launch. launch returns at once while it is 1, and each accepted call sets
    ''' it to 1 and enables Form1.Timer4.
    ''' </summary>
    Public doublelaunch As Integer
    Public cornermode As String
    Public cornercounter As Integer
    Public delay2, delayfunction As String
    Public lastsearcheditem As Integer
    Public lastsearchtext As String
    Public showbutton As Integer
    Public powermenu As String
    Public Declare Function GetDesktopWindow Lib "user32.dll" Alias "GetDesktopWindow" () As IntPtr
    Public Declare Function BringWindowToTop Lib "user32" (ByVal hwnd As Long) As Long
    Public Declare Function FindWindowEx Lib "user32.dll" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    Public dragcursor As Cursor
    ''' <summary>
    ''' When 1, dropmenuitem refuses every drag-and-drop with a message.
    ''' </summary>
    Public locked As Integer
    ''' <summary>
    ''' When 1, dropmenuitem copies without password or overwrite checks, never clears the source,
    ''' and returns before writing the binary cache files or redrawing.
    ''' </summary>
    Public sorting As Integer
    ''' <summary>
    ''' Slot (1 to 72) on the current page whose description greeting shows. 0 means none, and
    ''' greeting then shows the time-of-day text.
    ''' </summary>
    Public greetingbutton As Integer
    ''' <summary>
    ''' mainpath holds settings.dat, page1.dat to page18.dat, the links subfolder and the binary
    ''' cache files. launch replaces a commandline of "Special" with n.exe in mainpath2.
    ''' </summary>
    Public mainpath, mainpath2 As String
    Public largefonts As Integer
    Public scalefactor As Integer
    Public dontcloseflag As Integer
    Public pausekey, printscreen As String
    ''' <summary>
    ''' lasthwnd2 is the window that showcharpopup brings to the foreground before typing thischar.
    ''' </summary>
    Public lasthwnd, lasthwnd2 As IntPtr
    ''' <summary>
    ''' Greeting texts that greeting picks by hour of day when no entry description applies.
    ''' </summary>
    Public morning, afternoon, evening As String
    ''' <summary>
    ''' When 1, dropmenuitem returns before rewriting the binary cache files and redrawing.
    ''' </summary>
    Public createcache As Integer
    ''' <summary>
    ''' Values shared with Dialog1. getpagepassword sets the title, caption, empty starting text and
    ''' password flag, then returns dialogtext after the dialog closes. Callers treat
    ''' dialogcancelled = 1 as a cancel.
    ''' </summary>
    Public dialogtitle, dialogcaption, dialogtext As String
    Public dialogpassword, dialogcancelled, skippassword, whatproperty As Integer
    ''' <summary>
    ''' startuplaunch = 1 makes launch skip the password, the prompt and the macro. dropsource and
    ''' droptarget2 are the entry numbers (1 to 1296) that dropmenuitem copies from and to.
    ''' </summary>
    Public startingup, droppingon, startuplaunch, dropsource, droptarget2 As Integer
    Public droppedfile, droppedcaption As String
    Public editmacro As String
    ''' <summary>
    ''' Darkens or lightens a colour by correctionFactor and changes only the channels whose flag is
    ''' True. A negative factor scales each chosen channel toward 0. A positive factor moves it
    ''' toward 255 by that fraction of the remaining distance. Zero leaves the colour as it is, and
    ''' alpha is always kept.
    ''' </summary>
    Public Function ChangeColorShades(ByVal color As Color,
                                      ByVal correctionFactor As Single, bR as Boolean, bG as Boolean, bB as Boolean) As Color
        Dim red As Single = CSng(color.R)
        Dim green As Single = CSng(color.G)
        Dim blue As Single = CSng(color.B)

        If (correctionFactor < 0) Then
            ' For −0.25 the multiplier becomes 0.75, so a red of 200 becomes 150. A factor of −1
            ' gives 0 for every chosen channel.
            correctionFactor = 1 + correctionFactor
            If bR then
            red *= correctionFactor
            End If
            If bG then
            green *= correctionFactor
            End If
            If bB then
            blue *= correctionFactor
            End If
        Else
            If bR then
            ' Moves the channel that fraction of the way toward 255. With a factor of 0.5, a value
            ' of 100 becomes (255 − 100) × 0.5 + 100 = 177.5, and a factor of 1 gives 255.
            red = (255 - red) * correctionFactor + red
            End If
            If bG then
            green = (255 - green) * correctionFactor + green
            End If
            If bB then
            blue = (255 - blue) * correctionFactor + blue
            End If
        End If

        ' CInt rounds halves to the even neighbour, so 177.5 becomes 178 and 150.5 becomes 150.
        ' The factor must stay between −1 and 1, because beyond that a channel leaves 0 to 255 and
        ' FromArgb throws.
        Return Color.FromArgb(CInt(color.A), CInt(red), CInt(green), CInt(blue))
    End Function

    ''' <summary>
    ''' Sets Form1.LabelItem5 to the description of the hovered slot on the current page, or to a
    ''' morning, afternoon or evening greeting when there is no such slot or it has no description.
    ''' </summary>
    Public Sub greeting()
        ' When greetingbutton is 0, no entry is consulted and the time-of-day text below is used.
        ' On Error Resume Next is reached only inside the Else branch, so errors are skipped only
        ' on that path.
        If greetingbutton = 0 Then
        Else
            On Error Resume Next
            Dim a, pagenumber As Integer
            ' Offset of the current page in the entry arrays, 72 per page. A currentpage outside 1
            ' to 18 leaves a at 0, so slots of page 1 are read.
            If currentpage = 1 Then
                a = 0
            End If
            If currentpage = 2 Then
                a = 72
            End If
            If currentpage = 3 Then
                a = 144
            End If
            If currentpage = 4 Then
                a = 216
            End If
            If currentpage = 5 Then
                a = 288
            End If
            If currentpage = 6 Then
                a = 360
            End If
            If currentpage = 7 Then
                a = 432
            End If
            If currentpage = 8 Then
                a = 504
            End If
            If currentpage = 9 Then
                a = 576
            End If
            If currentpage = 10 Then
                a = 648
            End If
            If currentpage = 11 Then
                a = 720
            End If
            If currentpage = 12 Then
                a = 792
            End If
            If currentpage = 13 Then
                a = 864
            End If
            If currentpage = 14 Then
                a = 936
            End If
            If currentpage = 15 Then
                a = 1008
            End If
            If currentpage = 16 Then
                a = 1080
            End If
            If currentpage = 17 Then
                a = 1152
            End If
            If currentpage = 18 Then
                a = 1224
            End If
            ' Absolute entry number. For example, slot 5 on page 3 gives 5 + 144 = 149.
            pagenumber = greetingbutton + a
            ' An empty description falls through to the time-of-day greeting. A non-empty one is
            ' shown and ends the routine.
            If descriptions(pagenumber) = "" Then
            Else
                ' The label is assigned only when its text differs, so repeated calls with the
                ' same text leave it untouched. The three greetings below follow the same pattern.
                If Form1.LabelItem5.Text = descriptions(pagenumber) Then
                Else
                    Form1.LabelItem5.Text = descriptions(pagenumber)
                End If
                Exit Sub
            End If
        End If
        ' Hours 0 to 12 give the morning text, 13 to 18 the afternoon text and 19 to 23 the
        ' evening text. The ranges do not overlap, so exactly one test matches for a given hour.
        If DateTime.Now.Hour < 13 Then
            If Form1.LabelItem5.Text = morning Then
            Else
                Form1.LabelItem5.Text = morning
            End If
        End If
        If DateTime.Now.Hour > 12 And DateTime.Now.Hour < 19 Then
            If Form1.LabelItem5.Text = afternoon Then
            Else
                Form1.LabelItem5.Text = afternoon
            End If
        End If
        If DateTime.Now.Hour > 18 Then
            If Form1.LabelItem5.Text = evening Then
            Else
                Form1.LabelItem5.Text = evening
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the launcher into its restricted state. It hides a fixed set of Form1 menu items, shows
    ''' ButtonItem116, removes a group separator and resets a cursor. It then applies three
    ''' settings.dat flags: preventexit sets preventexitnow, kioskmode turns on kiosk mode with its
    ''' message, and forcefull pins the form to the screen's working area.
    ''' </summary>
    Public Sub lockdown()
        On Error Resume Next
        Dim checklockdown As String
        Form1.ButtonItem30.Visible = False
        Form1.ButtonItem119.Visible = False
        Form1.ButtonItem120.Visible = False
        Form1.ButtonItem113.Visible = False
        Form1.ButtonItem112.Visible = False
        Form1.ButtonItem100.Visible = False
        Form1.ButtonItem29.Visible = False
        Form1.ButtonItem117.BeginGroup = False
        Form1.ButtonItem116.Visible = True

        Form1.ButtonItem137.Visible = False
        Form1.ButtonItem135.Visible = False
        Form1.ButtonItem175.Visible = False
        Form1.ButtonItem131.Visible = False
        Form1.ButtonItem134.Visible = False
        Form1.ButtonItem19.Cursor = Cursors.Default
        ' Settings are read into a 1024-character buffer of spaces. The first call fills it. The
        ' second, identical call fills it again and returns the number of characters copied, which
        ' Left uses to cut off the padding. A missing key yields the default given, here "no".
        checklockdown = Space(1024)
        GetPrivateProfileString("main", "preventexit", "no", checklockdown, 1024, mainpath & "\settings.dat")
        ' Only the exact value yes sets the flag. Any other value, including the default, sets
        ' preventexitnow to 0.
        If Left(checklockdown, GetPrivateProfileString("main", "preventexit", "no", checklockdown, 1024, mainpath & "\settings.dat")) = "yes" Then
            preventexitnow = 1
        Else
            preventexitnow = 0
        End If
        checklockdown = Space(1024)
        GetPrivateProfileString("main", "kioskmode", "no", checklockdown, 1024, mainpath & "\settings.dat")
        ' kiosk is only raised here. When kioskmode is not yes, kiosk keeps its previous value.
        If Left(checklockdown, GetPrivateProfileString("main", "kioskmode", "no", checklockdown, 1024, mainpath & "\settings.dat")) = "yes" Then
            kiosk = 1
            Form1.enablekiosk()
            checklockdown = Space(1024)
            GetPrivateProfileString("main", "kioskmessage", "This message can be customized in preferences window.", checklockdown, 1024, mainpath & "\settings.dat")
            ' The message label gets the stored kiosk message, or the fixed default text when none
            ' is stored.
            Form1.LabelItem6.Text = Left(checklockdown, GetPrivateProfileString("main", "kioskmessage", "This message can be customized in preferences window.", checklockdown, 1024, mainpath & "\settings.dat"))
        End If
        checklockdown = Space(1024)
        GetPrivateProfileString("main", "forcefull", "no", checklockdown, 1024, mainpath & "\settings.dat")
        ' forcefull removes the minimize and maximize boxes and sizes the form to the working
        ' area, which is the screen without the taskbar. The window state is set to Normal first,
        ' so the new bounds apply to the visible window and not to a maximized or minimized one.
        ' DoEvents lets the resize be processed before forcefullscreen is raised.
        If Left(checklockdown, GetPrivateProfileString("main", "forcefull", "no", checklockdown, 1024, mainpath & "\settings.dat")) = "yes" Then
            Form1.MinimizeBox = False
            Form1.MaximizeBox = False
            Form1.WindowState = FormWindowState.Normal
            Form1.Left = System.Windows.Forms.SystemInformation.WorkingArea.Left
            Form1.Top = System.Windows.Forms.SystemInformation.WorkingArea.Top
            Form1.Width = System.Windows.Forms.SystemInformation.WorkingArea.Width
            Form1.Height = System.Windows.Forms.SystemInformation.WorkingArea.Height
            Application.DoEvents()
            forcefullscreen = 1
        End If

    End Sub
    ''' <summary>
    ''' Reverses lockdown's control changes. It shows the items lockdown hid, hides ButtonItem116,
    ''' restores the separator and the hand cursor, re-enables the minimize and maximize boxes, and
    ''' clears preventexitnow and forcefullscreen. It does not read settings.dat. It calls
    ''' Form1.disablekiosk only when kiosk is 1 and leaves kiosk itself unchanged.
    ''' </summary>
    Public Sub unlockdown()
        On Error Resume Next
        Form1.ButtonItem30.Visible = True
        Form1.ButtonItem119.Visible = True
        Form1.ButtonItem120.Visible = True
        Form1.ButtonItem113.Visible = True
        Form1.ButtonItem112.Visible = True
        Form1.ButtonItem100.Visible = True
        Form1.ButtonItem29.Visible = True
        Form1.ButtonItem117.BeginGroup = True
        Form1.ButtonItem116.Visible = False

        Form1.ButtonItem137.Visible = True
        Form1.ButtonItem135.Visible = True
        Form1.ButtonItem175.Visible = True
        Form1.ButtonItem131.Visible = True
        Form1.ButtonItem134.Visible = True
        Form1.ButtonItem19.Cursor = Cursors.Hand
        preventexitnow = 0
        If kiosk = 1 Then
            Form1.disablekiosk()
        End If
        Form1.MinimizeBox = True
        Form1.MaximizeBox = True
        forcefullscreen = 0
    End Sub
    ''' <summary>
    ''' Sends the Windows+M shortcut, which minimizes all windows, by synthesizing key events in the
    ''' order Windows down, M down, M up, Windows up. Without the two key-up events, the Windows key
    ''' would stay logically pressed.
    ''' </summary>
    Public Sub ShowDesktop()
        Const KEYEVENTF_KEYUP = &H2
        Const VK_LWIN = &H5B
        keybd_event(VK_LWIN, 0, 0, 0)
        keybd_event(Asc("M"), 0, 0, 0)
        keybd_event(Asc("M"), 0, KEYEVENTF_KEYUP, 0)
        keybd_event(VK_LWIN, 0, KEYEVENTF_KEYUP, 0)
    End Sub
    ''' <summary>
    ''' Returns True while either Shift key is held at the moment of the call. GetAsyncKeyState sets
    ''' the high bit (&amp;H8000) of its result when the key is down, so masking that bit tests the
    ''' current state and ignores earlier presses. The result is an Object, and callers compare it
    ''' with True.
    ''' </summary>
    Public Function ShiftDown()
        On Error Resume Next
        Dim keystate As Long
        keystate = GetAsyncKeyState(Keys.ShiftKey)
        If (keystate And &H8000) <> 0 Then
            ShiftDown = True
        Else
            ShiftDown = False
        End If
    End Function
    ''' <summary>
    ''' Reloads the cached fields of all 1296 entries from page1.dat to page18.dat, in page order.
    ''' For each slot it reads title, description, hidden, center, textcolor, backcolor,
    ''' launchatstartup and icon. commandline, password, macro and the other launch keys are not
    ''' cached, and launch reads them from the files when it needs them.
    ''' </summary>
    Public Sub rebuildcache()
        On Error Resume Next
        Dim ii, jj As Integer
        ' ii is the absolute entry number and keeps counting across all 18 loops, while jj is the
        ' slot section inside the current file. For example, the first slot of page 2 is stored at
        ' ii = 73.
        ii = 0
        Dim returnstring As String
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            ' Section names are the bare slot number ("1" to "72"), because Format with "#" writes
            ' no leading zeros. Missing keys fall back to "" for text and colours, "no" for flags
            ' and "0" for the icon.
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page1.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page1.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page1.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page1.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page1.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page1.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page1.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page1.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page1.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page1.dat"))
        Next
        ' Same reads from page2.dat, with ii continuing from 73 to 144. Each later loop differs
        ' only in its file name.
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page2.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page2.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page2.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page2.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page2.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page2.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page2.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page2.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page2.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page2.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page3.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page3.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page3.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page3.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page3.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page3.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page3.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page3.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page3.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page3.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page4.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page4.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page4.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page4.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page4.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page4.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page4.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page4.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page4.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page4.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page5.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page5.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page5.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page5.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page5.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page5.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page5.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page5.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page5.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page5.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page6.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page6.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page6.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page6.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page6.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page6.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page6.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page6.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page6.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page6.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page7.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page7.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page7.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page7.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page7.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page7.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page7.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page7.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page7.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page7.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page8.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page8.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page8.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page8.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page8.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page8.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page8.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page8.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page8.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page8.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page9.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page9.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page9.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page9.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page9.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page9.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page9.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page9.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page9.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page9.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page10.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page10.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page10.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page10.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page10.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page10.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page10.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page10.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page10.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page10.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page11.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page11.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page11.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page11.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page11.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page11.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page11.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page11.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page11.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page11.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page12.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page12.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page12.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page12.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page12.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page12.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page12.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page12.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page12.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page12.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page13.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page13.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page13.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page13.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page13.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page13.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page13.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page13.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page13.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page13.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page14.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page14.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page14.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page14.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page14.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page14.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page14.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page14.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page14.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page14.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page15.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page15.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page15.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page15.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page15.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page15.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page15.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page15.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page15.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page15.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page16.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page16.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page16.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page16.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page16.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page16.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page16.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page16.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page16.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page16.dat"))
        Next
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page17.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page17.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page17.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page17.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page17.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page17.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page17.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page17.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page17.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page17.dat"))
        Next
        ' Last page: ii ends at 1296, the top index of the cache arrays.
        For jj = 1 To 72
            ii = ii + 1
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page18.dat")
            menutitle(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "title", "", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page18.dat")
            descriptions(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "description", "", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page18.dat")
            menuhide(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "hidden", "no", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page18.dat")
            menucenter(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "center", "no", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page18.dat")
            menutextcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "textcolor", "", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page18.dat")
            menubackcolor(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "backcolor", "", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page18.dat")
            startups(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "launchatstartup", "no", returnstring, 1024, mainpath & "\page18.dat"))
            returnstring = Space(1024)
            GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page18.dat")
            icons(ii) = Left(returnstring, GetPrivateProfileString(Format(jj, "#"), "icon", "0", returnstring, 1024, mainpath & "\page18.dat"))
        Next
    End Sub
    ''' <summary>
    ''' Types thischar into the window lasthwnd2. It brings that window to the foreground, waits for
    ''' the clock's seconds value to change, places the character on the clipboard as Unicode text
    ''' and sends it as a keystroke.
    ''' </summary>
    Public Sub showcharpopup()
        On Error Resume Next
        Application.DoEvents()
        Dim foregroundwin, desiredwin As IntPtr
        Dim fgthread, deskthread, now_time, previous_time As Long
        Dim seconds_high, seconds_low As Integer
        desiredwin = lasthwnd2
        ' If the target window already has focus, the foreground switch is skipped.
        If GetForegroundWindow = desiredwin Then
            GoTo skipswap
        End If
        foregroundwin = GetForegroundWindow
        fgthread = GetWindowThreadProcessId(foregroundwin, 1)
        deskthread = GetWindowThreadProcessId(desiredwin, 1)
        ' When the foreground window belongs to another thread, the two input queues are joined
        ' with AttachThreadInput around SetForegroundWindow, because Windows restricts which
        ' threads may change the foreground window. The queues are detached right after.
        If (fgthread <> deskthread) Then
            AttachThreadInput(fgthread, deskthread, True)
            SetForegroundWindow(desiredwin)
            AttachThreadInput(fgthread, deskthread, False)
        Else
            SetForegroundWindow(desiredwin)
        End If
        ' The window is shown and activated once more in case it was hidden.
        ShowWindow(desiredwin, SW_SHOW)
        SetForegroundWindow(desiredwin)
skipswap:
        Application.DoEvents()
        ' Waits until Now.Second moves on by one, processing messages in the meantime. Only the
        ' seconds field is compared, so the wait lasts up to one second. At a minute boundary (59
        ' then 0), the Loop Until condition ends it.
        seconds_low = 1 'Variable for how many seconds to delay' 
        previous_time = Now.Second
        Do
            Application.DoEvents()
            now_time = Now.Second
            If now_time >= (previous_time + seconds_low) Then Exit Do
        Loop Until now_time < previous_time
        ' Clearing and then setting the clipboard leaves only the character there. SendKeys gets
        ' it wrapped in braces, so characters that SendKeys treats as special, such as + or %, are
        ' typed literally.
        Clipboard.Clear()
        Clipboard.SetText(thischar, TextDataFormat.UnicodeText)
        SendKeys.Send("{" & thischar & "}")
    End Sub
    ''' <summary>
    ''' Runs entry launchwhat. It maps the entry to its page file and slot and stops if the slot has
    ''' no commandline. Unless startuplaunch is 1, it asks for the password and shows the prompt.
    ''' For "Page 1" to "Page 18" it switches pages; otherwise it starts the command through the
    ''' shell with the stored switches, folder, elevation and window style. Afterwards it may replay
    ''' the entry's macro, and holding Shift cancels it.
    ''' </summary>
    Public Sub launch()
        On Error Resume Next
        Dim searchstring, searchstring1, searchstring2, whichpage As String
        Dim whichintable As Integer
        ' doublelaunch blocks a second launch while one is under way. This routine sets it to 1
        ' and enables Form1.Timer4, and none of its exits set it back.
        If doublelaunch = 1 Then
            Exit Sub
        End If
        doublelaunch = 1
        Form1.Timer4.Enabled = True
        ' Each range of 72 entry numbers selects one page file, and the slot is the entry minus
        ' the page's offset. For example, 165 falls in 145 to 216, giving page3.dat, slot 165 −
        ' 144 = 21. Values outside 1 to 1296 match no range and leave searchstring and
        ' whichintable unset.
        If launchwhat > 0 And launchwhat < 73 Then
            searchstring = mainpath & "\page1.dat"
            whichintable = launchwhat
        End If
        If launchwhat > 72 And launchwhat < 145 Then
            searchstring = mainpath & "\page2.dat"
            whichintable = launchwhat - 72
        End If
        If launchwhat > 144 And launchwhat < 217 Then
            searchstring = mainpath & "\page3.dat"
            whichintable = launchwhat - 144
        End If
        If launchwhat > 216 And launchwhat < 289 Then
            searchstring = mainpath & "\page4.dat"
            whichintable = launchwhat - 216
        End If
        If launchwhat > 288 And launchwhat < 361 Then
            searchstring = mainpath & "\page5.dat"
            whichintable = launchwhat - 288
        End If
        If launchwhat > 360 And launchwhat < 433 Then
            searchstring = mainpath & "\page6.dat"
            whichintable = launchwhat - 360
        End If
        If launchwhat > 432 And launchwhat < 505 Then
            searchstring = mainpath & "\page7.dat"
            whichintable = launchwhat - 432
        End If
        If launchwhat > 504 And launchwhat < 577 Then
            searchstring = mainpath & "\page8.dat"
            whichintable = launchwhat - 504
        End If
        If launchwhat > 576 And launchwhat < 649 Then
            searchstring = mainpath & "\page9.dat"
            whichintable = launchwhat - 576
        End If
        If launchwhat > 648 And launchwhat < 721 Then
            searchstring = mainpath & "\page10.dat"
            whichintable = launchwhat - 648
        End If
        If launchwhat > 720 And launchwhat < 793 Then
            searchstring = mainpath & "\page11.dat"
            whichintable = launchwhat - 720
        End If
        If launchwhat > 792 And launchwhat < 865 Then
            searchstring = mainpath & "\page12.dat"
            whichintable = launchwhat - 792
        End If
        If launchwhat > 864 And launchwhat < 937 Then
            searchstring = mainpath & "\page13.dat"
            whichintable = launchwhat - 864
        End If
        If launchwhat > 936 And launchwhat < 1009 Then
            searchstring = mainpath & "\page14.dat"
            whichintable = launchwhat - 936
        End If
        If launchwhat > 1008 And launchwhat < 1081 Then
            searchstring = mainpath & "\page15.dat"
            whichintable = launchwhat - 1008
        End If
        If launchwhat > 1080 And launchwhat < 1153 Then
            searchstring = mainpath & "\page16.dat"
            whichintable = launchwhat - 1080
        End If
        If launchwhat > 1152 And launchwhat < 1225 Then
            searchstring = mainpath & "\page17.dat"
            whichintable = launchwhat - 1152
        End If
        If launchwhat > 1224 And launchwhat < 1297 Then
            searchstring = mainpath & "\page18.dat"
            whichintable = launchwhat - 1224
        End If
        Dim returnstring As String
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)
        ' A slot without a commandline ends the launch here, before any password or prompt, so
        ' empty slots cannot be run.
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)) = "" Then
            Exit Sub
        End If
        ' Startup launches (startuplaunch = 1) bypass both the password and the prompt.
        If startuplaunch = 1 Then
            GoTo SkipPassword
        End If
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)
        ' When the slot stores a password, the user must type it through getpagepassword.
        ' Cancelling ends the launch silently, and a wrong entry shows an error. The typed text is
        ' compared with the value read again from the slot.
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)) = "" Then
        Else
            Dim correctpassword, result As String
            correctpassword = getpagepassword()
            If dialogcancelled = 1 Then
                Exit Sub
            End If
            If correctpassword = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)) Then
            Else
                MsgBox("Invalid password entered.", MsgBoxStyle.Critical, "EasyDesktop")
                Exit Sub
            End If
        End If
SkipPassword:
        If startuplaunch = 1 Then
            GoTo SkipPrompt
        End If
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "prompt", "", returnstring, 1024, searchstring)
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "prompt", "", returnstring, 1024, searchstring)) = "" Then
        Else
            Dim result As Object
            result = MsgBox(Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "prompt", "", returnstring, 1024, searchstring)), MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "EasyDesktop")
            ' MsgBox returns 2 (Cancel) when the user declines, which stops the launch. OK
            ' continues.
            If result = 2 Then
                Exit Sub
            End If
        End If
SkipPrompt:
        searchstring1 = ""
        searchstring2 = ""
        ' Launch parameters start empty, so keys missing from the file run the command with no
        ' arguments, no working folder and no verb.
        Dim filename, switches, workingdirectory, theadmin, macro, result2 As String
        filename = ""
        switches = ""
        workingdirectory = ""
        theadmin = ""
        macro = ""
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)
        filename = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring))
        ' The literal commandline "Special" is replaced by n.exe in mainpath2, which is then
        ' started like any other file.
        If filename = "Special" Then
            filename = mainpath2 & "\n.exe"
        End If
        ' A commandline of the form "Page N" runs the matching page button handler on Form1
        ' instead of starting a process. It resets the cursor and jumps past all process and macro
        ' code. Pages 1 to 9 map to ButtonItem4 to ButtonItem12, and pages 10 to 18 map to
        ' ButtonPage10 to ButtonPage18, the same mapping Form1's key handler uses.
        If filename = "Page 1" Then
            Form1.ButtonItem4_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 2" Then
            Form1.ButtonItem5_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 3" Then
            Form1.ButtonItem6_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 4" Then
            Form1.ButtonItem7_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 5" Then
            Form1.ButtonItem8_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 6" Then
            Form1.ButtonItem9_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 7" Then
            Form1.ButtonItem10_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 8" Then
            Form1.ButtonItem11_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 9" Then
            Form1.ButtonItem12_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 10" Then
            Form1.ButtonPage10_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 11" Then
            Form1.ButtonPage11_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 12" Then
            Form1.ButtonPage12_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 13" Then
            Form1.ButtonPage13_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 14" Then
            Form1.ButtonPage14_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 15" Then
            Form1.ButtonPage15_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 16" Then
            Form1.ButtonPage16_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 17" Then
            Form1.ButtonPage17_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        If filename = "Page 18" Then
            Form1.ButtonPage18_Click(vbNull, EventArgs.Empty)
            Form1.Cursor = Cursors.Default
            GoTo skiprunstuff
        End If
        returnstring = Space(1024)
        ' switches become the process arguments and defaultdir its working folder. Both default to
        ' empty.
        GetPrivateProfileString(Format(whichintable, "#"), "switches", "", returnstring, 1024, searchstring)
        switches = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "switches", "", returnstring, 1024, searchstring))
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "defaultdir", "", returnstring, 1024, searchstring)
        workingdirectory = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "defaultdir", "", returnstring, 1024, searchstring))
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "admin", "", returnstring, 1024, searchstring)
        ' admin = yes sets the shell verb runas, which asks Windows to start the target elevated.
        ' Otherwise the verb stays empty and the default action is used.
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "admin", "", returnstring, 1024, searchstring)) = "yes" Then
            theadmin = "runas"
        End If
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "macro", "", returnstring, 1024, searchstring)
        macro = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "macro", "", returnstring, 1024, searchstring))
        Dim runstyle As Integer
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "normal", returnstring, 1024, searchstring)
        ' runstyle maps to ProcessWindowStyle values: normal gives 0 (Normal), min gives 2
        ' (Minimized) and full gives 3 (Maximized). Any other stored text leaves runstyle at 0.
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "normal", returnstring, 1024, searchstring)) = "normal" Then
            runstyle = 0
        End If
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "normal", returnstring, 1024, searchstring)) = "min" Then
            runstyle = 2
        End If
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "normal", returnstring, 1024, searchstring)) = "full" Then
            runstyle = 3
        End If
        ' In forced full-screen mode the launcher is not minimized after a launch. Otherwise,
        ' minatlaunch = yes minimizes it before the process starts.
        If forcefullscreen = 1 Then
            GoTo skipminatlaunch
        End If
        returnstring = Space(1024)
        GetPrivateProfileString("main", "minatlaunch", "no", returnstring, 1024, mainpath & "\settings.dat")
        If Left(returnstring, GetPrivateProfileString("main", "minatlaunch", "no", returnstring, 1024, mainpath & "\settings.dat")) = "yes" Then
            Form1.WindowState = FormWindowState.Minimized
        End If
skipminatlaunch:
        ' UseShellExecute lets the shell resolve documents, shortcuts and URLs to their handlers,
        ' and it is required for the verb to take effect. Close afterwards releases this object's
        ' hold on the process without stopping the program that was started.
        Dim newProcess As New Process
        With newProcess
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = switches
            .StartInfo.Verb = theadmin
            .StartInfo.FileName = filename
            .StartInfo.WorkingDirectory = workingdirectory
            .StartInfo.WindowStyle = runstyle
            .Start()
            .Close()
        End With
        ' The macro is skipped for startup launches, for entries with no macro, and when Shift is
        ' held right after the start. The beep signals that the macro was cancelled.
        If startuplaunch = 1 Then
            Exit Sub
        End If
        If macro = "" Then
            Exit Sub
        End If
        If ShiftDown() = True Then
            Beep()
            Exit Sub
        End If
        returnstring = Space(1024)
        GetPrivateProfileString("main", "macrodelay", "1 second", returnstring, 1024, mainpath & "\settings.dat")
        Dim macrodelay, seconds_high, seconds_low As Integer
        ' Val reads the leading number of the setting, so the default "1 second" gives 1 and "3
        ' seconds" gives 3. Text without a leading number gives 0, which skips the delay.
        macrodelay = Val(Left(returnstring, GetPrivateProfileString("main", "macrodelay", "1 second", returnstring, 1024, mainpath & "\settings.dat")))
        If macrodelay = 0 Then
            GoTo skipdelay
        End If
        seconds_low = macrodelay 'Variable for how many seconds to delay' 
        Dim previous_time, now_time As Long
        ' Counts whole seconds since year 1, so the delay is not affected by minute boundaries.
        ' Holding Shift during the wait ends the whole routine. The Loop Until clause ends the
        ' wait early if the clock is set backwards.
        previous_time = Now.Ticks \ TimeSpan.TicksPerSecond
        Do
            Application.DoEvents()
            If ShiftDown() = True Then
                Beep()
                Exit Sub
            End If
            now_time = Now.Ticks \ TimeSpan.TicksPerSecond
            If now_time >= (previous_time + seconds_low) Then Exit Do
        Loop Until now_time < previous_time
skipdelay:
        ' A macro without "{MC" is a plain SendKeys string and is sent in one call. Otherwise it
        ' is split into tokens, stored in searchstring4 from index 1. Each token is either a run
        ' of plain text or one {MC...} command up to its closing brace.
        If InStr(1, macro, "{MC") = 0 Then
            SendKeys.Send(macro)
        Else
            ' Room for 250 tokens. jj ends as the number of tokens to replay.
            Dim searchstring4(250) As String
            Dim jj, kk, mm As Integer
            jj = 1
            kk = 1
            ' Trace for "abc{MCW 05}def": "abc" is stored as token 1 and "{MCW 05}" as token 2.
            ' Since no "{MC" follows, "def" becomes token 3 and parsing ends with jj = 3.
            Do
                ' Consumes consecutive commands that start at position kk, each ending at the next
                ' closing brace. If a command's brace is the last character of the macro, parsing
                ' finishes with jj on that command.
                Do While Mid(macro, kk, 3) = "{MC"
                    mm = InStr(kk + 1, macro, "}")
                    searchstring4(jj) = Mid(macro, kk, mm - kk + 1)
                    If mm = Len(macro) Then
                        GoTo finished
                    End If
                    jj = jj + 1
                    ' When the count reaches 251, jj is set back to 250. At most 250 tokens are
                    ' replayed, and the rest of the macro is dropped.
                    If jj = 251 Then
                        jj = 250
                        GoTo finished
                    End If
                    kk = mm + 1
                Loop
                ' Text up to the next command becomes a token. If no command follows, the rest of
                ' the macro is the last token.
                mm = InStr(kk, macro, "{MC")
                If mm = 0 Then
                    searchstring4(jj) = Mid(macro, kk, Len(macro) - kk + 1)
                    GoTo finished
                End If
                searchstring4(jj) = Mid(macro, kk, mm - kk)
                jj = jj + 1
                If jj = 251 Then
                    jj = 250
                    GoTo finished
                End If
                ' The command right after a text run is taken the same way as in the inner loop,
                ' and parsing continues after its closing brace.
                kk = mm
                mm = InStr(kk + 1, macro, "}")
                searchstring4(jj) = Mid(macro, kk, mm - kk + 1)
                If mm = Len(macro) Then
                    GoTo finished
                End If
                jj = jj + 1
                If jj = 251 Then
                    jj = 250
                    GoTo finished
                End If
                kk = mm + 1
            Loop
finished:
            ' Replays the tokens in order. Holding Shift stops the replay between tokens, and
            ' during a wait it ends the whole routine.
            For kk = 1 To jj
                If ShiftDown() = True Then
                    Beep()
                    Exit For
                End If
                ' Text tokens go to SendKeys as they are, so they may contain SendKeys syntax.
                mm = InStr(1, searchstring4(kk), "{MC")
                If mm = 0 Then
                    SendKeys.Send(searchstring4(kk))
                    GoTo skip
                End If
                ' {MCW} waits. The two characters after "{MCW" and one more character are read as
                ' seconds, so "{MCW 05}" waits 5 seconds and "{MCW 5}" also waits 5, because Val
                ' stops at the brace. A non-number waits 0 seconds.
                mm = InStr(1, searchstring4(kk), "{MCW")
                If mm = 0 Then
                Else
                    Dim seconds As String
                    Dim secondsvalue As Integer
                    seconds = Mid(searchstring4(kk), mm + 5, 2)
                    secondsvalue = Val(seconds)
                    previous_time = Now.Ticks \ TimeSpan.TicksPerSecond
                    Do
                        Application.DoEvents()
                        If ShiftDown() = True Then
                            Beep()
                            Exit Sub
                        End If
                        now_time = Now.Ticks \ TimeSpan.TicksPerSecond
                        If now_time >= (previous_time + secondsvalue) Then Exit Do
                    Loop Until now_time < previous_time
                    GoTo skip
                End If
                mm = InStr(1, searchstring4(kk), "{MCP")
                If mm = 0 Then
                Else
                    If ShiftDown() = True Then
                        Beep()
                        Exit For
                    End If
                    ' {MCP} sends Ctrl+V, which pastes whatever the clipboard holds into the
                    ' focused window.
                    SendKeys.Send("^{v}")
                    GoTo skip
                End If
                ' {MCB text} waits for a visible top-level window whose title contains text, then
                ' brings it to the foreground.
                mm = InStr(1, searchstring4(kk), "{MCB")
                If mm = 0 Then
                Else
                    Dim myhandle, result7, r9 As Integer
                    Dim hwnd2 As IntPtr
                    Dim szTitle2 As String
                    Dim searchstring5 As String
                    ' The search text runs from the sixth character of the token up to, but not
                    ' including, the last one. For "{MCB Notepad}" (13 characters) that is Mid(…,
                    ' 6, 7) = "Notepad".
                    searchstring5 = Mid(searchstring4(kk), mm + 5, Len(searchstring4(kk)) - (mm + 5))
Retry:
                    ' Walks the windows at Form1's level from the top of the Z order downward, one
                    ' GW_HWNDNEXT step at a time, until the handle is zero.
                    hwnd2 = GetWindow(Form1.Handle, GW_HWNDFIRST)
                    Do Until (hwnd2.Equals(IntPtr.Zero))
                        ' A visible window gives a nonzero mm and a hidden one gives 0, so hidden
                        ' windows are skipped. This reuses mm, which is why the search text is
                        ' extracted before the walk.
                        mm = -CInt(IsWindowVisible(hwnd2))
                        If mm = 0 Then
                            GoTo skip3
                        End If
                        ' The buffer is one character longer than the title to leave room for the
                        ' terminating null. Windows with empty titles return 0 and are skipped.
                        result7 = GetWindowTextLength(hwnd2)
                        szTitle2 = Space(result7 + 1)
                        result7 = GetWindowText(hwnd2, szTitle2, (result7 + 1))
                        If result7 > 0 Then
                            ' Case-insensitive substring test. An empty search text matches the
                            ' first visible window that has any title, because InStr returns the
                            ' start position for an empty string.
                            r9 = InStr(1, LCase(szTitle2), LCase(searchstring5))
                            If r9 Then
                                myhandle = 1
                                GoTo skipped
                            End If
                        End If
skip3:
                        hwnd2 = GetWindow(hwnd2, GW_HWNDNEXT)
                        Application.DoEvents()
                    Loop
                    myhandle = 0
skipped:
                    ' If no window matches, the whole walk starts again, so the macro waits until
                    ' the window appears. Holding Shift ends the replay instead.
                    If myhandle = 0 Then
                        Application.DoEvents()
                        If ShiftDown() = True Then
                            Beep()
                            Exit For
                        End If
                        GoTo Retry
                    End If
                    Dim desiredwin1 As IntPtr
                    desiredwin1 = hwnd2
                    Dim targetwin, desiredwin As IntPtr
                    Dim targettdi, desiredtdi As Long
                    desiredwin = desiredwin1
                    ' Same foreground switch as in showcharpopup, joining the input queues when
                    ' the two threads differ.
                    targetwin = GetForegroundWindow
                    targettdi = GetWindowThreadProcessId(targetwin, 1)
                    desiredtdi = GetWindowThreadProcessId(desiredwin, 1)
                    If targettdi <> desiredtdi Then
                        AttachThreadInput(targettdi, desiredtdi, True)
                        SetForegroundWindow(desiredwin)
                        AttachThreadInput(targettdi, desiredtdi, False)
                    Else
                        SetForegroundWindow(desiredwin)
                    End If
                    ' A minimized window is restored, and any other window is just shown. The
                    ' window is then activated once more.
                    If IsIconic(desiredwin) Then
                        ShowWindow(desiredwin, SW_RESTORE)
                    Else
                        ShowWindow(desiredwin, SW_SHOW)
                    End If
                    SetForegroundWindow(desiredwin)
                    GoTo skip
                End If
                ' {MCF text} uses the same title search and the same waiting loop, but it only
                ' continues once the window exists and does not activate it.
                mm = InStr(1, searchstring4(kk), "{MCF")
                If mm = 0 Then
                Else
                    Dim myhandle, result7, r9 As Integer
                    Dim hwnd2 As IntPtr
                    Dim szTitle2 As String
                    Dim searchstring5 As String
                    searchstring5 = Mid(searchstring4(kk), mm + 5, Len(searchstring4(kk)) - (mm + 5))
Retry1:
                    hwnd2 = GetWindow(Form1.Handle, GW_HWNDFIRST)
                    Do Until (hwnd2.Equals(IntPtr.Zero))
                        mm = -CInt(IsWindowVisible(hwnd2))
                        If mm = 0 Then
                            GoTo skip3a
                        End If
                        result7 = GetWindowTextLength(hwnd2)
                        szTitle2 = Space(result7 + 1)
                        result7 = GetWindowText(hwnd2, szTitle2, (result7 + 1))
                        If result7 > 0 Then
                            r9 = InStr(1, LCase(szTitle2), LCase(searchstring5))
                            If r9 Then
                                myhandle = 1
                                GoTo skippeda
                            End If
                        End If
skip3a:
                        hwnd2 = GetWindow(hwnd2, GW_HWNDNEXT)
                        Application.DoEvents()
                    Loop
                    myhandle = 0
skippeda:
                    If myhandle = 0 Then
                        Application.DoEvents()
                        If ShiftDown() = True Then
                            Beep()
                            Exit For
                        End If
                        GoTo Retry1
                    End If
                    GoTo skip
                End If
                ' {MCL path} starts the file named after the tag through the shell with no
                ' arguments, using the same Process object as the main launch.
                mm = InStr(1, searchstring4(kk), "{MCL")
                If mm = 0 Then
                Else
                    Dim searchstring5 As String
                    searchstring5 = Mid(searchstring4(kk), mm + 5, Len(searchstring4(kk)) - (mm + 5))
                    With newProcess
                        .StartInfo.UseShellExecute = True
                        .StartInfo.Arguments = ""
                        .StartInfo.FileName = searchstring5
                        .Start()
                        .Close()
                    End With
                    GoTo skip
                End If
                ' {MCM} minimizes the launcher. A token whose tag matches none of these tests does
                ' nothing.
                mm = InStr(1, searchstring4(kk), "{MCM")
                If mm = 0 Then
                Else
                    Form1.WindowState = FormWindowState.Minimized
                    GoTo skip
                End If
skip:
            Next
        End If
' Target of the "Page N" branches, which leave without starting a process or a macro.
skiprunstuff:
    End Sub
    ''' <summary>
    ''' Empties entry item in its page file and in the caches. It blanks the title and launch keys,
    ''' resets flags to no, the run style to normal and the icon to 0, and applies the default
    ''' colours from settings.dat. It deletes the entry's shortcut when that shortcut is in the
    ''' launcher's links folder.
    ''' </summary>
    Public Sub clearitem(ByVal item As Integer)
        On Error Resume Next
        Dim searchstring As String
        Dim whichintable As Integer
        ' ElseIf picks the first upper bound that item is below. For example, 73 to 144 gives
        ' page2.dat with slot item − 72. Items of 0 or less reach page1.dat with a slot of 0 or
        ' less, and items above 1296 leave the file unset.
        If item < 73 Then
            searchstring = mainpath & "\page1.dat"
            whichintable = item
        ElseIf item < 145 Then
            searchstring = mainpath & "\page2.dat"
            whichintable = item - 72
        ElseIf item < 217 Then
            searchstring = mainpath & "\page3.dat"
            whichintable = item - 144
        ElseIf item < 289 Then
            searchstring = mainpath & "\page4.dat"
            whichintable = item - 216
        ElseIf item < 361 Then
            searchstring = mainpath & "\page5.dat"
            whichintable = item - 288
        ElseIf item < 433 Then
            searchstring = mainpath & "\page6.dat"
            whichintable = item - 360
        ElseIf item < 505 Then
            searchstring = mainpath & "\page7.dat"
            whichintable = item - 432
        ElseIf item < 577 Then
            searchstring = mainpath & "\page8.dat"
            whichintable = item - 504
        ElseIf item < 649 Then
            searchstring = mainpath & "\page9.dat"
            whichintable = item - 576
        ElseIf item < 721 Then
            searchstring = mainpath & "\page10.dat"
            whichintable = item - 648
        ElseIf item < 793 Then
            searchstring = mainpath & "\page11.dat"
            whichintable = item - 720
        ElseIf item < 865 Then
            searchstring = mainpath & "\page12.dat"
            whichintable = item - 792
        ElseIf item < 937 Then
            searchstring = mainpath & "\page13.dat"
            whichintable = item - 864
        ElseIf item < 1009 Then
            searchstring = mainpath & "\page14.dat"
            whichintable = item - 936
        ElseIf item < 1081 Then
            searchstring = mainpath & "\page15.dat"
            whichintable = item - 1008
        ElseIf item < 1153 Then
            searchstring = mainpath & "\page16.dat"
            whichintable = item - 1080
        ElseIf item < 1225 Then
            searchstring = mainpath & "\page17.dat"
            whichintable = item - 1152
        ElseIf item < 1297 Then
            searchstring = mainpath & "\page18.dat"
            whichintable = item - 1224
        End If
        WritePrivateProfileString(Format(whichintable, "#"), "title", "", searchstring)
        Dim returnstring, returnstring2 As String
        returnstring = Space(1024)
        ' The old commandline is read before it is blanked below, because the links check needs
        ' it.
        GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)
        returnstring2 = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring))
        Dim aa As Integer
        ' Only a file inside mainpath\links is deleted. dropmenuitem gives each copied entry its
        ' own file there, so deleting this one does not remove a copy's shortcut.
        aa = InStr(returnstring2, mainpath & "\links\")
        If aa > 0 Then
            If IO.File.Exists(returnstring2) Then
                IO.File.Delete(returnstring2)
            End If
        End If
        ' Every launch key is reset. Flags go to no and runstyle to normal, the same values that
        ' rebuildcache and launch fall back to when a key is missing.
        WritePrivateProfileString(Format(whichintable, "#"), "commandline", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "switches", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "defaultdir", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "description", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "hidden", "no", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "macro", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "prompt", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "password", "", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "center", "no", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "launchatstartup", "no", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "admin", "no", searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "runstyle", "normal", searchstring)
        Dim returnstring3, returnstring4 As String
        returnstring3 = Space(1024)
        ' The new colours come from defaulttext and defaultback in settings.dat, or "0" when
        ' unset. They are written both to the page file and to the cache arrays.
        GetPrivateProfileString("main", "defaulttext", "0", returnstring3, 1024, mainpath & "\settings.dat")
        Dim thischar, thisback As String
        thischar = Left(returnstring3, GetPrivateProfileString("main", "defaulttext", "0", returnstring3, 1024, mainpath & "\settings.dat"))
        returnstring3 = Space(1024)
        GetPrivateProfileString("main", "defaultback", "0", returnstring3, 1024, mainpath & "\settings.dat")
        thisback = Left(returnstring3, GetPrivateProfileString("main", "defaultback", "0", returnstring3, 1024, mainpath & "\settings.dat"))
        menutextcolor(item) = thischar
        menubackcolor(item) = thisback
        WritePrivateProfileString(Format(whichintable, "#"), "textcolor", thischar, searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "backcolor", thisback, searchstring)
        WritePrivateProfileString(Format(whichintable, "#"), "icon", "0", searchstring)
        ' The cache is updated directly, so the cleared entry shows blank without a rebuildcache
        ' call.
        menutitle(item) = ""
        startups(item) = ""
        menucenter(item) = "no"
        descriptions(item) = ""
        menuhide(item) = "no"
        icons(item) = "0"
    End Sub
    ''' <summary>
    ''' Copies entry dropsource onto entry droptarget2, key by key in the page files and then in the
    ''' cache arrays. Unless sorting is 1, it refuses password-protected entries, asks before
    ''' overwriting a target that has a title, and afterwards clears the source unless Shift is
    ''' held. A plain drop therefore moves the entry and a Shift drop copies it. Finally it writes
    ''' the caches to the binary files that loadmenu reads and redraws Form1.
    ''' </summary>
    Public Sub dropmenuitem()
        On Error Resume Next
        If locked = 1 Then
            MsgBox("Administrator lock is active." & Chr(13) & Chr(13) & "Drag and drop features are disabled.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        Dim searchstring As String
        Dim whichintable As Integer
        ' Same entry-to-file mapping as clearitem, done here for the source and below for the
        ' target.
        If dropsource < 73 Then
            searchstring = mainpath & "\page1.dat"
            whichintable = dropsource
        ElseIf dropsource < 145 Then
            searchstring = mainpath & "\page2.dat"
            whichintable = dropsource - 72
        ElseIf dropsource < 217 Then
            searchstring = mainpath & "\page3.dat"
            whichintable = dropsource - 144
        ElseIf dropsource < 289 Then
            searchstring = mainpath & "\page4.dat"
            whichintable = dropsource - 216
        ElseIf dropsource < 361 Then
            searchstring = mainpath & "\page5.dat"
            whichintable = dropsource - 288
        ElseIf dropsource < 433 Then
            searchstring = mainpath & "\page6.dat"
            whichintable = dropsource - 360
        ElseIf dropsource < 505 Then
            searchstring = mainpath & "\page7.dat"
            whichintable = dropsource - 432
        ElseIf dropsource < 577 Then
            searchstring = mainpath & "\page8.dat"
            whichintable = dropsource - 504
        ElseIf dropsource < 649 Then
            searchstring = mainpath & "\page9.dat"
            whichintable = dropsource - 576
        ElseIf dropsource < 721 Then
            searchstring = mainpath & "\page10.dat"
            whichintable = dropsource - 648
        ElseIf dropsource < 793 Then
            searchstring = mainpath & "\page11.dat"
            whichintable = dropsource - 720
        ElseIf dropsource < 865 Then
            searchstring = mainpath & "\page12.dat"
            whichintable = dropsource - 792
        ElseIf dropsource < 937 Then
            searchstring = mainpath & "\page13.dat"
            whichintable = dropsource - 864
        ElseIf dropsource < 1009 Then
            searchstring = mainpath & "\page14.dat"
            whichintable = dropsource - 936
        ElseIf dropsource < 1081 Then
            searchstring = mainpath & "\page15.dat"
            whichintable = dropsource - 1008
        ElseIf dropsource < 1153 Then
            searchstring = mainpath & "\page16.dat"
            whichintable = dropsource - 1080
        ElseIf dropsource < 1225 Then
            searchstring = mainpath & "\page17.dat"
            whichintable = dropsource - 1152
        ElseIf dropsource < 1297 Then
            searchstring = mainpath & "\page18.dat"
            whichintable = dropsource - 1224
        End If
        Dim searchstring2 As String
        Dim whichintable2 As Integer
        If droptarget2 < 73 Then
            searchstring2 = mainpath & "\page1.dat"
            whichintable2 = droptarget2
        ElseIf droptarget2 < 145 Then
            searchstring2 = mainpath & "\page2.dat"
            whichintable2 = droptarget2 - 72
        ElseIf droptarget2 < 217 Then
            searchstring2 = mainpath & "\page3.dat"
            whichintable2 = droptarget2 - 144
        ElseIf droptarget2 < 289 Then
            searchstring2 = mainpath & "\page4.dat"
            whichintable2 = droptarget2 - 216
        ElseIf droptarget2 < 361 Then
            searchstring2 = mainpath & "\page5.dat"
            whichintable2 = droptarget2 - 288
        ElseIf droptarget2 < 433 Then
            searchstring2 = mainpath & "\page6.dat"
            whichintable2 = droptarget2 - 360
        ElseIf droptarget2 < 505 Then
            searchstring2 = mainpath & "\page7.dat"
            whichintable2 = droptarget2 - 432
        ElseIf droptarget2 < 577 Then
            searchstring2 = mainpath & "\page8.dat"
            whichintable2 = droptarget2 - 504
        ElseIf droptarget2 < 649 Then
            searchstring2 = mainpath & "\page9.dat"
            whichintable2 = droptarget2 - 576
        ElseIf droptarget2 < 721 Then
            searchstring2 = mainpath & "\page10.dat"
            whichintable2 = droptarget2 - 648
        ElseIf droptarget2 < 793 Then
            searchstring2 = mainpath & "\page11.dat"
            whichintable2 = droptarget2 - 720
        ElseIf droptarget2 < 865 Then
            searchstring2 = mainpath & "\page12.dat"
            whichintable2 = droptarget2 - 792
        ElseIf droptarget2 < 937 Then
            searchstring2 = mainpath & "\page13.dat"
            whichintable2 = droptarget2 - 864
        ElseIf droptarget2 < 1009 Then
            searchstring2 = mainpath & "\page14.dat"
            whichintable2 = droptarget2 - 936
        ElseIf droptarget2 < 1081 Then
            searchstring2 = mainpath & "\page15.dat"
            whichintable2 = droptarget2 - 1008
        ElseIf droptarget2 < 1153 Then
            searchstring2 = mainpath & "\page16.dat"
            whichintable2 = droptarget2 - 1080
        ElseIf droptarget2 < 1225 Then
            searchstring2 = mainpath & "\page17.dat"
            whichintable2 = droptarget2 - 1152
        ElseIf droptarget2 < 1297 Then
            searchstring2 = mainpath & "\page18.dat"
            whichintable2 = droptarget2 - 1224
        End If
        Dim returnstring As String
        ' When sorting, the password and overwrite checks are skipped.
        If sorting = 1 Then
            GoTo skippassword
        End If
        returnstring = Space(1024)
        ' A password on either the target or the source blocks the drop, so protected entries
        ' cannot be moved, copied or overwritten by dragging.
        GetPrivateProfileString(Format(whichintable2, "#"), "password", "", returnstring, 1024, searchstring2)
        If Left(returnstring, GetPrivateProfileString(Format(whichintable2, "#"), "password", "", returnstring, 1024, searchstring2)) = "" Then
        Else
            MsgBox("You can not drag and drop password protected menu buttons.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)
        If Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)) = "" Then
        Else
            MsgBox("You can not drag and drop password protected menu buttons.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        ' A target with an empty title counts as a free slot. Otherwise the MsgBox answer 7 (No)
        ' cancels the drop.
        If menutitle(droptarget2) = "" Then
            GoTo skippassword
        End If
        Dim result As Integer
        result = MsgBox("Overwrite existing menu button?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "EasyDesktop")
        If result = 7 Then
            Exit Sub
        End If
skippassword:
        Dim filename, switches, workingdirectory, theadmin, macro, result2 As String
        returnstring = Space(1024)
        ' Each key is read from the source section and written to the target section. The reads
        ' use empty defaults, so a key missing from the source is written to the target as an
        ' empty value.
        GetPrivateProfileString(Format(whichintable, "#"), "title", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "title", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "title", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)
        filename = Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring))
        Dim aa As Integer
        ' A shortcut stored in mainpath\links is duplicated under a new name, and the target
        ' points at the copy, so each entry owns its own file. clearitem deletes that file, so
        ' clearing the source after a move would otherwise remove the target's shortcut.
        aa = InStr(filename, mainpath & "\links\")
        If aa > 0 Then
            Dim randomname As String
            ' GetRandomFileName returns a random name of the 8.3 form. Removing its dot leaves 11
            ' characters, to which .lnk is added. The copy overwrites any file with the same name.
            randomname = IO.Path.GetRandomFileName
            randomname = randomname.Replace(".", "")
            IO.File.Copy(filename, mainpath & "\links\" & randomname & ".lnk", True)
            WritePrivateProfileString(Format(whichintable2, "#"), "commandline", mainpath & "\links\" & randomname & ".lnk", searchstring2)
        Else
            ' Other command lines are copied as they are. returnstring still holds the commandline
            ' read just above.
            WritePrivateProfileString(Format(whichintable2, "#"), "commandline", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "commandline", "", returnstring, 1024, searchstring)), searchstring2)
        End If
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "switches", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "switches", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "switches", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "icon", "0", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "icon", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "icon", "0", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "defaultdir", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "defaultdir", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "defaultdir", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "description", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "description", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "description", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "hidden", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "hidden", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "hidden", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "macro", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "macro", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "macro", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "prompt", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "prompt", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "prompt", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "password", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "password", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "center", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "center", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "center", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "launchatstartup", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "launchatstartup", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "launchatstartup", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "admin", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "admin", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "admin", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "runstyle", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "runstyle", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "textcolor", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "textcolor", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "textcolor", "", returnstring, 1024, searchstring)), searchstring2)
        returnstring = Space(1024)
        GetPrivateProfileString(Format(whichintable, "#"), "backcolor", "", returnstring, 1024, searchstring)
        WritePrivateProfileString(Format(whichintable2, "#"), "backcolor", Left(returnstring, GetPrivateProfileString(Format(whichintable, "#"), "backcolor", "", returnstring, 1024, searchstring)), searchstring2)
        ' The cache copy mirrors the file copy, so Form1 sees the new entry without a rebuild.
        menutitle(droptarget2) = menutitle(dropsource)
        icons(droptarget2) = icons(dropsource)
        startups(droptarget2) = startups(dropsource)
        menucenter(droptarget2) = menucenter(dropsource)
        menubackcolor(droptarget2) = menubackcolor(dropsource)
        menutextcolor(droptarget2) = menutextcolor(dropsource)
        descriptions(droptarget2) = descriptions(dropsource)
        menuhide(droptarget2) = menuhide(dropsource)
        ' If Shift is held at this point, the source is kept and the move becomes a copy.
        If sorting = 1 Then
        Else
            If ShiftDown() <> True Then
                clearitem(dropsource)
            End If
        End If
        ' With createcache or sorting at 1, the routine stops before writing the binary files and
        ' redrawing.
        If createcache = 1 Then
            Exit Sub
        End If
        If sorting = 1 Then
            Exit Sub
        End If
        ' Each cache array is written whole with FilePut to its own file under mainpath. loadmenu
        ' reads the same eight files back with FileGet, so the pairing of files and arrays must
        ' match in both routines.
        FileOpen(1, mainpath & "\title.dat", OpenMode.Binary)
        FilePut(1, menutitle)
        FileClose(1)
        FileOpen(1, mainpath & "\startups.dat", OpenMode.Binary)
        FilePut(1, startups)
        FileClose(1)
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)
        FileOpen(1, mainpath & "\color.dat", OpenMode.Binary)
        FilePut(1, menubackcolor)
        FileClose(1)
        FileOpen(1, mainpath & "\tcolor.dat", OpenMode.Binary)
        FilePut(1, menutextcolor)
        FileClose(1)
        FileOpen(1, mainpath & "\center.dat", OpenMode.Binary)
        FilePut(1, menucenter)
        FileClose(1)
        FileOpen(1, mainpath & "\desc.dat", OpenMode.Binary)
        FilePut(1, descriptions)
        FileClose(1)
        FileOpen(1, mainpath & "\hide.dat", OpenMode.Binary)
        FilePut(1, menuhide)
        FileClose(1)
        Form1.drawmenu()
    End Sub
    ''' <summary>
    ''' Returns the logged-on user's name through the advapi32 declare further down, which this
    ''' function calls through its (String, Integer) overload. The 50-character buffer receives an
    ''' ANSI name ending in a null, and the text before the first null is returned.
    ''' </summary>
    Public Function GetUserName() As String
        Dim sBuffer As String
        ' Allocate space for the name
        sBuffer = New String(" "c, 50)

        Dim lSize As Integer
        ' Obtain the size allocated
        lSize = 50
        ' Get the logged-on username
        GetUserName(sBuffer, lSize)
        GetUserName = sBuffer.Substring(0, sBuffer.IndexOf(Chr(0)))
    End Function
    ''' <summary>
    ''' Managed layout of the shell's execute-info record passed to ShellExecuteEx. cbSize must hold
    ''' the record's marshalled size, and the string fields are marshalled as platform strings.
    ''' </summary>
    Public Structure SHELLEXECUTEINFO
        Dim cbSize As Integer
        Dim fMask As Integer
        Dim hwnd As IntPtr
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpVerb As String
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpFile As String
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpParameters As String
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpDirectory As String
        Dim nShow As Integer
        Dim hInstApp As IntPtr
        Dim lpIDList As IntPtr
        <MarshalAs(UnmanagedType.LPTStr)> Dim lpClass As String
        Dim hkeyClass As IntPtr
        Dim dwHotKey As Integer
        Dim hIcon As IntPtr
        Dim hProcess As IntPtr
    End Structure
    ''' <summary>
    ''' Opens the shell's Properties sheet for Filename, owned by the given window, through the
    ''' properties verb of ShellExecuteEx. Errors and the return value are ignored.
    ''' </summary>
    Public Sub ShowProps(ByVal Filename As String, ByVal OwnerhWnd As IntPtr)
        On Error Resume Next
        Dim SEI As SHELLEXECUTEINFO

        With SEI
            .cbSize = System.Runtime.InteropServices.Marshal.SizeOf(SEI)
            ' 12 Or 1024 combines SEE_MASK_INVOKEIDLIST (&HC) and SEE_MASK_FLAG_NO_UI (&H400),
            ' declared below. The first makes the properties verb work through the shell's item
            ' menu, and the second suppresses error dialogs.
            .fMask = (12 Or 1024)
            .hwnd = OwnerhWnd
            .lpVerb = "properties"
            .lpFile = Filename
            .lpParameters = 0
            .lpDirectory = ""
            ' 1 is the normal show command.
            .nShow = 1
            .hInstApp = 0
            .lpIDList = 0
        End With
        Dim ret As Long

        ret = ShellExecuteEx(SEI)

    End Sub
    ''' <summary>
    ''' ANSI FindWindow returns the first top-level window that matches the class and title, or
    ''' zero.
    ''' </summary>
    Public Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" _
            (ByVal lpClassName As String, ByVal lpWindowName As String) _
        As IntPtr

    ''' <summary>
    ''' GetWindow relations used by launch's title search: the first window in the Z order, then the
    ''' next one each step.
    ''' </summary>
    Public Const GW_HWNDNEXT = 2
    Public Const GW_HWNDFIRST = 0


    Public Declare Function GetUserName Lib "advapi32.dll" _
            Alias "GetUserNameA" _
            (ByVal lpbuffer As String, ByRef nSize As Integer) As Integer

    ''' <summary>
    ''' ANSI FindExecutable writes the program associated with lpFile into lpResult. A return value
    ''' above 32 means success.
    ''' </summary>
    Declare Function FindExecutable Lib "shell32.dll" Alias "FindExecutableA" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As System.Text.StringBuilder) As Integer


    ''' <summary>
    ''' Window styles for CreateShortcut, using the shortcut values 1 for normal, 3 for maximized
    ''' and 7 for minimized.
    ''' </summary>
    Public Enum Windowstyle
        Normal = 1
        Maximized = 3
        Minimized = 7
    End Enum

    ''' <summary>
    ''' Minimal item-ID list layout used by the SHGetSpecialFolderLocation declare below.
    ''' </summary>
    Public Structure ITEMIDLIST
        Dim mkid As SHITEMID
    End Structure

    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    Public Structure SHITEMID
        Dim cb As Long
        Dim abID As Byte
    End Structure

    ''' <summary>
    ''' ShellExecuteEx mask flags. ShowProps combines INVOKEIDLIST and FLAG_NO_UI as the literal 12
    ''' Or 1024.
    ''' </summary>
    Public Const SEE_MASK_INVOKEIDLIST = &HC
    Public Const SEE_MASK_NOCLOSEPROCESS = &H40
    Public Const SEE_MASK_FLAG_NO_UI = &H400
    Public Const SEE_MASK_IDLIST = &H4

    Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" (ByVal hwnd As Integer, ByVal folderid As Integer, ByRef shidl As ITEMIDLIST) As Long

    Public Const KEYEVENTF_KEYUP As Integer = &H2
    Public Const VK_LWIN As Integer = &H5B
    Public Const VK_TAB As Integer = &H9
    ''' <summary>
    ''' ShowWindow commands: SW_RESTORE returns a minimized window to its previous size, and SW_SHOW
    ''' shows a window in its current state.
    ''' </summary>
    Public Const SW_RESTORE As Integer = 9
    Public Const SW_SHOW As Integer = 5

    Private Declare Function CreatePopupMenu Lib "user32.dll" Alias _
    "CreatePopupMenu" () As Integer

    ''' <summary>
    ''' AppendMenu adds an item to a menu handle obtained from CreatePopupMenu. The MF_ flags below
    ''' choose the item's kind and state and can be combined with Or.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="AppendMenu")>
    Private Function AppendMenu(ByVal hMenu As Integer, ByVal wFlags _
        As Integer, ByVal wIDNewItem As Integer, ByVal lpNewItem _
        As String) As Integer
    End Function

    Public Const MF_SEPARATOR As Integer = &H800&
    Public Const MF_STRING As Integer = &H0&
    Public Const MF_POPUP As Integer = &H10&
    Public Const MF_BITMAP As Integer = &H4&
    Public Const MF_GRAYED As Integer = &H1&
    Public Const MF_CHECKED As Integer = &H8&
    Public Const MF_DISABLED As Integer = &H2&
    Public Const MF_MENUBREAK As Integer = &H40&
    Public Const MF_OWNERDRAW As Integer = &H100&
    Public Const MF_BYPOSITION As Integer = &H400&
    Public Const MF_MENUBARBREAK As Integer = &H20&

    ''' <summary>
    ''' Password gate for slot tile (1 to 72) on the current page. Returns 1 when the slot has no
    ''' password or the right one is typed, 2 after a wrong entry (with an error message), and 3
    ''' when the dialog is cancelled. It also stores the absolute entry number in currentitem.
    ''' </summary>
    Public Function checkpassword(ByVal tile As Integer) As Integer
        On Error Resume Next
        Dim returnstring5, searchstring3 As String
        ' The page file is chosen from currentpage alone, so tile must be a slot on the page being
        ' shown.
        If currentpage = 1 Then
            searchstring3 = mainpath & "\page1.dat"
        End If
        If currentpage = 2 Then
            searchstring3 = mainpath & "\page2.dat"
        End If
        If currentpage = 3 Then
            searchstring3 = mainpath & "\page3.dat"
        End If
        If currentpage = 4 Then
            searchstring3 = mainpath & "\page4.dat"
        End If
        If currentpage = 5 Then
            searchstring3 = mainpath & "\page5.dat"
        End If
        If currentpage = 6 Then
            searchstring3 = mainpath & "\page6.dat"
        End If
        If currentpage = 7 Then
            searchstring3 = mainpath & "\page7.dat"
        End If
        If currentpage = 8 Then
            searchstring3 = mainpath & "\page8.dat"
        End If
        If currentpage = 9 Then
            searchstring3 = mainpath & "\page9.dat"
        End If
        If currentpage = 10 Then
            searchstring3 = mainpath & "\page10.dat"
        End If
        If currentpage = 11 Then
            searchstring3 = mainpath & "\page11.dat"
        End If
        If currentpage = 12 Then
            searchstring3 = mainpath & "\page12.dat"
        End If
        If currentpage = 13 Then
            searchstring3 = mainpath & "\page13.dat"
        End If
        If currentpage = 14 Then
            searchstring3 = mainpath & "\page14.dat"
        End If
        If currentpage = 15 Then
            searchstring3 = mainpath & "\page15.dat"
        End If
        If currentpage = 16 Then
            searchstring3 = mainpath & "\page16.dat"
        End If
        If currentpage = 17 Then
            searchstring3 = mainpath & "\page17.dat"
        End If
        If currentpage = 18 Then
            searchstring3 = mainpath & "\page18.dat"
        End If
        Dim pagenumber As Integer
        ' Same 72-per-page offset as elsewhere. For example, tile 10 on page 2 makes currentitem
        ' 82.
        If currentpage = 1 Then
            pagenumber = 0
        End If
        If currentpage = 2 Then
            pagenumber = 72
        End If
        If currentpage = 3 Then
            pagenumber = 144
        End If
        If currentpage = 4 Then
            pagenumber = 216
        End If
        If currentpage = 5 Then
            pagenumber = 288
        End If
        If currentpage = 6 Then
            pagenumber = 360
        End If
        If currentpage = 7 Then
            pagenumber = 432
        End If
        If currentpage = 8 Then
            pagenumber = 504
        End If
        If currentpage = 9 Then
            pagenumber = 576
        End If
        If currentpage = 10 Then
            pagenumber = 648
        End If
        If currentpage = 11 Then
            pagenumber = 720
        End If
        If currentpage = 12 Then
            pagenumber = 792
        End If
        If currentpage = 13 Then
            pagenumber = 864
        End If
        If currentpage = 14 Then
            pagenumber = 936
        End If
        If currentpage = 15 Then
            pagenumber = 1008
        End If
        If currentpage = 16 Then
            pagenumber = 1080
        End If
        If currentpage = 17 Then
            pagenumber = 1152
        End If
        If currentpage = 18 Then
            pagenumber = 1224
        End If
        currentitem = tile + pagenumber
        Dim result As Object
        returnstring5 = Space(1024)
        GetPrivateProfileString(Format(tile, "#"), "password", "", returnstring5, 1024, searchstring3)
        ' An empty stored password passes at once without a dialog.
        If Left(returnstring5, GetPrivateProfileString(Format(tile, "#"), "password", "", returnstring5, 1024, searchstring3)) = "" Then
            checkpassword = 1
        Else
            dialogcancelled = 0
            Dim correctpassword As String
            correctpassword = getpagepassword()
            If dialogcancelled = 1 Then
                checkpassword = 3
            Else
                ' The typed text is compared with the stored password read again from the slot.
                If correctpassword = Left(returnstring5, GetPrivateProfileString(Format(tile, "#"), "password", "", returnstring5, 1024, searchstring3)) Then
                    checkpassword = 1
                Else
                    MsgBox("Invalid password entered.", MsgBoxStyle.Critical, "EasyDesktop")
                    checkpassword = 2
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows Dialog1 as a password prompt and returns dialogtext once it closes. The dialog globals
    ''' are set first, so they are in place when ShowDialog runs. dialogcancelled starts at 0, and
    ''' callers check it after this returns.
    ''' </summary>
    Public Function getpagepassword() As String
        On Error Resume Next
        ' Disposing the default instance first means ShowDialog opens a newly created form instead
        ' of an earlier one.
        Dialog1.Dispose()
        dialogcancelled = 0
        dialogtitle = "Password"
        dialogcaption = "Please enter password:"
        dialogtext = ""
        dialogpassword = 1
        Dim result As Object
        result = Dialog1.ShowDialog()
        Return dialogtext
    End Function
    ''' <summary>
    ''' Creates or overwrites a .lnk file at Linkpath through the late-bound WScript.Shell object.
    ''' The shortcut points at TargetPath with the given folder, hotkey, description and window
    ''' style, and uses icon Iconnumber from the target file. Returns the shortcut object, and
    ''' errors are skipped.
    ''' </summary>
    Public Function CreateShortcut(Linkpath As String, TargetPath As String, Optional WorkPath As String = "", Optional HotKey As String = "", Optional Description As String = "", Optional Winstyle As Windowstyle = Windowstyle.Normal, Optional Iconnumber As Integer = 0)
        On Error Resume Next
        Dim wsh As Object
        Dim cc As Object

        '--------LATE BINDING-----------------
        wsh = CreateObject("Wscript.Shell")
        cc = wsh.CreateShortcut(Linkpath)
        With cc
            .TargetPath = TargetPath
            .HotKey = HotKey
            .Description = Description
            .Windowstyle = Winstyle
            ' IconLocation takes "file, index", so "app.exe, 0" names the first icon of app.exe.
            .IconLocation = TargetPath & ", " & Iconnumber
            .WorkingDirectory = WorkPath
            .Save()
        End With
        Return cc
    End Function
    ''' <summary>
    ''' Parses a hexadecimal string with Val. The trailing &amp; makes Val treat the literal as a
    ''' Long, so "FFFF" gives 65535 instead of −1. Text that is not hex gives 0.
    ''' </summary>
    Public Function HexToLong(ByVal sHex As String) As Long
        On Error Resume Next
        HexToLong = Val("&H" & sHex & "&")
    End Function
    ''' <summary>
    ''' Fills the eight cache arrays from the binary files that dropmenuitem writes, pairing each
    ''' file with the array it was written from. One file number from FreeFile is reused for every
    ''' file, which works because each file is closed before the next one opens.
    ''' </summary>
    Public Sub loadmenu()
        On Error Resume Next
        Dim iFile, j As Integer
        iFile = FreeFile()
        FileOpen(iFile, mainpath & "\title.dat", OpenMode.Binary)
        FileGet(iFile, menutitle)
        FileClose(iFile)
        FileOpen(iFile, mainpath & "\startups.dat", OpenMode.Binary)
        FileGet(iFile, startups)
        FileClose(iFile)
        FileOpen(iFile, mainpath & "\icons.dat", OpenMode.Binary)
        FileGet(iFile, icons)
        FileClose(iFile)
        FileOpen(iFile, mainpath & "\center.dat", OpenMode.Binary)
        FileGet(iFile, menucenter)
        FileClose(iFile)

        FileOpen(iFile, mainpath & "\color.dat", OpenMode.Binary)
        FileGet(iFile, menubackcolor)
        FileClose(iFile)
        FileOpen(iFile, mainpath & "\tcolor.dat", OpenMode.Binary)
        FileGet(iFile, menutextcolor)
        FileClose(iFile)

        FileOpen(iFile, mainpath & "\desc.dat", OpenMode.Binary)
        FileGet(iFile, descriptions)
        FileClose(iFile)

        FileOpen(iFile, mainpath & "\hide.dat", OpenMode.Binary)
        FileGet(iFile, menuhide)
        FileClose(iFile)
    End Sub
End Module
