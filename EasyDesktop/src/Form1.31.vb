Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The page whose tiles are on screen. currentpage may already hold the next page when a
    ''' page handler runs, so a refused password goes back to this one.
    ''' </summary>
    Private shownpage As Integer

    ''' <summary>
    ''' Reads one value of the [main] section of settings.dat.
    ''' </summary>
    Friend Function readsetting(ByVal key As String, ByVal defaultvalue As String) As String
        Dim returnstring As String = Space(1024)
        Dim length As Integer = GetPrivateProfileString("main", key, defaultvalue, returnstring, 1024, mainpath & "\settings.dat")
        Return Strings.Left(returnstring, length)
    End Function

    ''' <summary>
    ''' The Page menu items of pages 1 to 18 (index 0 unused).
    ''' </summary>
    Friend Function pagemenuitems() As ButtonItem()
        Return {Nothing, ButtonItem101, ButtonItem102, ButtonItem103, ButtonItem104, ButtonItem105, ButtonItem106, ButtonItem107, ButtonItem108, ButtonItem109,
                ButtonMenu10, ButtonMenu11, ButtonMenu12, ButtonMenu13, ButtonMenu14, ButtonMenu15, ButtonMenu16, ButtonMenu17, ButtonMenu18}
    End Function

    ''' <summary>
    ''' The Bar2 tabs of pages 1 to 18 (index 0 unused).
    ''' </summary>
    Friend Function pagetabs() As ButtonItem()
        Return {Nothing, ButtonItem4, ButtonItem5, ButtonItem6, ButtonItem7, ButtonItem8, ButtonItem9, ButtonItem10, ButtonItem11, ButtonItem12,
                ButtonPage10, ButtonPage11, ButtonPage12, ButtonPage13, ButtonPage14, ButtonPage15, ButtonPage16, ButtonPage17, ButtonPage18}
    End Function

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        isloading = 1
        mainpath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\EasyDesktop"
        mainpath2 = Application.StartupPath
        IO.Directory.CreateDirectory(mainpath)
        IO.Directory.CreateDirectory(mainpath & "\links")
        ' Windows 10 and 11 tell a program without a manifest 6.2; the registry holds the real major version.
        iswindows10 = If(Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CurrentMajorVersionNumber", 0)) >= 10, 1, 0)
        dragcursor = Cursors.Hand

        ' Until default tile colours are chosen, they are empty: the tiles' own colours (drawtile).
        If readsetting("defaulttext", "none") = "none" Then WritePrivateProfileString("main", "defaulttext", "", mainpath & "\settings.dat")
        If readsetting("defaultback", "none") = "none" Then WritePrivateProfileString("main", "defaultback", "", mainpath & "\settings.dat")
        Dim pagecolor As String = readsetting("defaultpagecolor", ColorTranslator.ToOle(BackColor).ToString("X6"))
        For page As Integer = 1 To 18
            pagenames(page) = readsetting("page" & page & "name", "Menu Page " & page)
            pagepasswords(page) = readsetting("page" & page & "password", "")
            pagescolors(page) = readsetting("page" & page & "color", pagecolor)
            ' Every page has its file, empty until the page is edited (Swap Page copies them).
            If Not IO.File.Exists(mainpath & "\page" & page & ".dat") Then IO.File.WriteAllText(mainpath & "\page" & page & ".dat", "")
            pagemenuitems()(page).Text = pagenames(page)
            pagetabs()(page).Tooltip = pagenames(page)
        Next

        ' The binary caches are read when they exist; otherwise they are built from the page files.
        If IO.File.Exists(mainpath & "\title.dat") Then
            loadmenu()
        Else
            ButtonItem122_Click(Me, EventArgs.Empty)
        End If

        color2 = New Telerik.WinControls.UI.RadColorDialogForm()
        Telerik.WinControls.UI.ColorDialogLocalizationProvider.CurrentProvider = New CustomColorDialogLocalizationProvider()

        applysettings()
        If readsetting("centeratstartup", "no") = "yes" Then CenterToScreen()
        If readsetting("loadmin", "no") = "yes" Then WindowState = FormWindowState.Minimized
        Dim startpage As String = readsetting("thestartuppage", "Remember last")
        If startpage = "Remember last" Then startpage = readsetting("lastpage", "1")
        currentpage = Val(startpage)
        If currentpage < 1 Or currentpage > 18 Then currentpage = 1
        If readsetting("locked", "no") = "yes" Then
            locked = 1
            lockdown()
        End If
        isloading = 0
        Form1_Resize(Me, EventArgs.Empty)
        button72_Resize(Me, EventArgs.Empty)
        pagetabs()(currentpage).RaiseClick()

        startuplaunch = 1
        For slot As Integer = 1 To 1296
            If startups(slot) = "yes" Then
                doublelaunch = 0
                launchwhat = slot
                launch()
            End If
        Next
        startuplaunch = 0
        doublelaunch = 0
    End Sub

    ''' <summary>
    ''' Puts the stored preferences into the globals that the program reads.
    ''' </summary>
    Friend Sub applysettings()
        On Error Resume Next
        morning = readsetting("morning", "Good morning")
        afternoon = readsetting("afternoon", "Good afternoon")
        evening = readsetting("evening", "Good evening")
        cornermode = readsetting("corners", "Disabled")
        ' Timer2 ticks every 500 ms, so "2 seconds" is 4 ticks.
        cornerdelay = Val(readsetting("cornerdelay", "1 second")) * 2
        NotifyIcon1.Visible = (readsetting("enablespecialchar", "yes") = "yes")
        If readsetting("usebackimage", "no") = "yes" And IO.File.Exists(readsetting("backimage", "")) Then
            BackgroundImage = Image.FromFile(readsetting("backimage", ""))
            ' The sizing labels None, Tile, Center, Stretch and Zoom are the ImageLayout names.
            BackgroundImageLayout = [Enum].Parse(GetType(ImageLayout), readsetting("backimagemode", "None"))
        Else
            BackgroundImage = Nothing
        End If
        If readsetting("toolbarcolor", "") <> "" Then
            Bar1.BackColor = ColorTranslator.FromOle(HexToLong(readsetting("toolbarcolor", "")))
            Bar2.BackColor = Bar1.BackColor
        End If
        If readsetting("toolbartext", "") <> "" Then
            Bar1.ForeColor = ColorTranslator.FromOle(HexToLong(readsetting("toolbartext", "")))
            Bar2.ForeColor = Bar1.ForeColor
        End If
        ' The menu font: the tiles take its family and style; button72_Resize gives them its size.
        If readsetting("menufont", "") <> "" Then
            Dim menufont As Font = New FontConverter().ConvertFromInvariantString(readsetting("menufont", ""))
            For i As Integer = 1 To 72
                MyPanel1.Controls("button" & i).Font = menufont
            Next
            fontsizeoverride = "yes"
            overridesize = menufont.Size
        End If
        greeting()
    End Sub

    ''' <summary>
    ''' Shows a page: asks for its password, if it has one, then sets the title, the background
    ''' colour and the tiles.
    ''' </summary>
    Private Sub showpage(ByVal page As Integer)
        On Error Resume Next
        If pagepasswords(page) <> "" And page <> shownpage Then
            Dim answer As String = getpagepassword()
            If dialogcancelled = 1 Or answer <> pagepasswords(page) Then
                If dialogcancelled = 0 Then MsgBox("Invalid password entered.", MsgBoxStyle.Critical, "EasyDesktop")
                If shownpage > 0 Then
                    currentpage = shownpage
                ElseIf page <> 1 Then
                    ' Nothing is shown yet (the start page was refused): page 1 instead.
                    showpage(1)
                End If
                Exit Sub
            End If
        End If
        currentpage = page
        shownpage = page
        If isloading = 0 Then WritePrivateProfileString("main", "lastpage", Format(page, "#"), mainpath & "\settings.dat")
        Text = pagenames(page) & " - EasyDesktop 10"
        BackColor = ColorTranslator.FromOle(HexToLong(pagescolors(page)))
        drawmenu()
        greeting()
    End Sub

    Public Sub ButtonItem4_Click(sender As Object, e As EventArgs) Handles ButtonItem4.Click, ButtonItem101.Click
        showpage(1)
    End Sub
    Public Sub ButtonItem5_Click(sender As Object, e As EventArgs) Handles ButtonItem5.Click, ButtonItem102.Click
        showpage(2)
    End Sub
    Public Sub ButtonItem6_Click(sender As Object, e As EventArgs) Handles ButtonItem6.Click, ButtonItem103.Click
        showpage(3)
    End Sub
    Public Sub ButtonItem7_Click(sender As Object, e As EventArgs) Handles ButtonItem7.Click, ButtonItem104.Click
        showpage(4)
    End Sub
    Public Sub ButtonItem8_Click(sender As Object, e As EventArgs) Handles ButtonItem8.Click, ButtonItem105.Click
        showpage(5)
    End Sub
    Public Sub ButtonItem9_Click(sender As Object, e As EventArgs) Handles ButtonItem9.Click, ButtonItem106.Click
        showpage(6)
    End Sub
    Public Sub ButtonItem10_Click(sender As Object, e As EventArgs) Handles ButtonItem10.Click, ButtonItem107.Click
        showpage(7)
    End Sub
    Public Sub ButtonItem11_Click(sender As Object, e As EventArgs) Handles ButtonItem11.Click, ButtonItem108.Click
        showpage(8)
    End Sub
    Public Sub ButtonItem12_Click(sender As Object, e As EventArgs) Handles ButtonItem12.Click, ButtonItem109.Click
        showpage(9)
    End Sub
    Public Sub ButtonPage10_Click(sender As Object, e As EventArgs) Handles ButtonPage10.Click, ButtonMenu10.Click
        showpage(10)
    End Sub
    Public Sub ButtonPage11_Click(sender As Object, e As EventArgs) Handles ButtonPage11.Click, ButtonMenu11.Click
        showpage(11)
    End Sub
    Public Sub ButtonPage12_Click(sender As Object, e As EventArgs) Handles ButtonPage12.Click, ButtonMenu12.Click
        showpage(12)
    End Sub
    Public Sub ButtonPage13_Click(sender As Object, e As EventArgs) Handles ButtonPage13.Click, ButtonMenu13.Click
        showpage(13)
    End Sub
    Public Sub ButtonPage14_Click(sender As Object, e As EventArgs) Handles ButtonPage14.Click, ButtonMenu14.Click
        showpage(14)
    End Sub
    Public Sub ButtonPage15_Click(sender As Object, e As EventArgs) Handles ButtonPage15.Click, ButtonMenu15.Click
        showpage(15)
    End Sub
    Public Sub ButtonPage16_Click(sender As Object, e As EventArgs) Handles ButtonPage16.Click, ButtonMenu16.Click
        showpage(16)
    End Sub
    Public Sub ButtonPage17_Click(sender As Object, e As EventArgs) Handles ButtonPage17.Click, ButtonMenu17.Click
        showpage(17)
    End Sub
    Public Sub ButtonPage18_Click(sender As Object, e As EventArgs) Handles ButtonPage18.Click, ButtonMenu18.Click
        showpage(18)
    End Sub

    ''' <summary>
    ''' Paints the 72 tiles of currentpage from the tile arrays. Setting the titles also clears
    ''' the letters of a keyboard launch.
    ''' </summary>
    Friend Sub drawmenu()
        For i As Integer = 1 To 72
            drawtile(i)
        Next
    End Sub

    ''' <summary>
    ''' Paints tile n of currentpage: title, text and back colour (BGR hex), icon, hidden and
    ''' centred.
    ''' </summary>
    Private Sub drawtile(ByVal n As Integer)
        On Error Resume Next
        Dim icon() As PictureBox = {Nothing, small1, small2, small3, small4, small5, small6, small7, small8, small9, small10, small11,
                                    small12, small13, small14, small15, small16, small17, small18, small19, small20, small21, small22}
        Dim tile As PanelEx = MyPanel1.Controls("button" & n)
        Dim slot As Integer = (currentpage - 1) * 72 + n
        If menuhide(slot) = "yes" Then
            ' A hidden tile keeps its place but shows only the page colour.
            tile.Text = ""
            tile.Style.BackgroundImage = Nothing
            tile.Style.ForeColor.Color = BackColor
            tile.Style.BackColor1.Color = BackColor
        Else
            tile.Text = menutitle(slot)
            tile.Style.ForeColor.Color = If(menutextcolor(slot) = "", Color.Empty, ColorTranslator.FromOle(HexToLong(menutextcolor(slot))))
            tile.Style.BackColor1.Color = If(menubackcolor(slot) = "", Color.Empty, ColorTranslator.FromOle(HexToLong(menubackcolor(slot))))
            tile.Style.BackgroundImagePosition = eBackgroundImagePosition.BottomRight
            tile.Style.BackgroundImage = If(Val(icons(slot)) > 0 And Val(icons(slot)) <= 22, icon(Val(icons(slot))).Image, Nothing)
        End If
        tile.Style.BackColor2.Color = tile.Style.BackColor1.Color
        tile.Style.Alignment = If(menucenter(slot) = "yes", StringAlignment.Center, StringAlignment.Near)
        tile.Style.BorderSide = eBorderSide.None
    End Sub

End Class
