Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Kiosk mode: the kiosk message (LabelItem6, its text set by lockdown) takes the place of the
    ''' toolbar menus that reach outside EasyDesktop (Power, Restart, Panel, Explore, Space, Mail, Web).
    ''' </summary>
    Friend Sub enablekiosk()
        On Error Resume Next
        LabelItem6.Visible = True
        ButtonItem1.Visible = False
        ButtonItem2.Visible = False
        LabelItem3.Visible = False
        ButtonItem13.Visible = False
        ButtonItem14.Visible = False
        ButtonItem123.Visible = False
        ButtonItem16.Visible = False
        ButtonItem15.Visible = False
        LabelItem2.Visible = False
    End Sub

    ''' <summary>
    ''' Undoes enablekiosk. unlockdown calls it while kiosk is 1, so kiosk is cleared here.
    ''' </summary>
    Friend Sub disablekiosk()
        On Error Resume Next
        kiosk = 0
        LabelItem6.Visible = False
        ButtonItem1.Visible = True
        ButtonItem2.Visible = True
        LabelItem3.Visible = True
        ButtonItem13.Visible = True
        ButtonItem14.Visible = True
        ButtonItem123.Visible = True
        ButtonItem16.Visible = True
        ButtonItem15.Visible = True
        LabelItem2.Visible = True
    End Sub

    ''' <summary>
    ''' Asks for a password through Dialog1, masked. dialogcancelled is 1 when Cancel was pressed.
    ''' </summary>
    Private Function askpassword(ByVal caption As String) As String
        On Error Resume Next
        Dialog1.Dispose()
        dialogcancelled = 0
        dialogtitle = "Administrator Password"
        dialogcaption = caption
        dialogtext = ""
        dialogpassword = 1
        Dialog1.ShowDialog()
        dialogpassword = 0
        Return dialogtext
    End Function

    ''' <summary>
    ''' Opens the colour dialog on startcolor and stores the chosen colour (BGR hex) under key in
    ''' settings.dat. False when cancelled.
    ''' </summary>
    Private Function choosecolor(ByVal key As String, ByVal startcolor As Color) As Boolean
        color2.SelectedColor = startcolor
        If color2.ShowDialog() = DialogResult.Cancel Then Return False
        WritePrivateProfileString("main", key, ColorTranslator.ToOle(color2.SelectedColor).ToString("X6"), mainpath & "\settings.dat")
        Return True
    End Function

    'Unlock
    Friend Sub ButtonItem116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem116.Click
        On Error Resume Next
        Dim answer As String = askpassword("Please enter administrator password:")
        If dialogcancelled = 0 And answer = readsetting("adminpassword", "") Then
            locked = 0
            WritePrivateProfileString("main", "locked", "no", mainpath & "\settings.dat")
            unlockdown()
        ElseIf dialogcancelled = 0 Then
            MsgBox("Invalid password entered.", MsgBoxStyle.Critical, "EasyDesktop")
        End If
        ' Shift+double-click on Bar1 sets currentpage to 1 before calling this: show that page.
        pagetabs()(currentpage).RaiseClick()
    End Sub

    'Administrator Lock / Kiosk Mode
    Private Sub ButtonItem119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem119.Click
        On Error Resume Next
        locked = 1
        WritePrivateProfileString("main", "locked", "yes", mainpath & "\settings.dat")
        lockdown()
    End Sub

    'Set Administrator Password
    Private Sub ButtonItem120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem120.Click
        On Error Resume Next
        Dim first As String = askpassword("Please enter the new administrator password:")
        If dialogcancelled = 1 Then Exit Sub
        Dim second As String = askpassword("Please enter the password again:")
        If dialogcancelled = 1 Then Exit Sub
        If first <> second Then
            MsgBox("The passwords do not match.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        WritePrivateProfileString("main", "adminpassword", first, mainpath & "\settings.dat")
    End Sub

    'Preferences
    Private Sub ButtonItem100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem100.Click
        On Error Resume Next
        Preferences.Dispose()
        Preferences.ShowDialog()
    End Sub

    'Set Background Image
    Private Sub ButtonItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem30.Click
        On Error Resume Next
        OpenFileDialog1.Dispose()
        OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        OpenFileDialog1.Title = "Select Background Image"
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        WritePrivateProfileString("main", "backimage", OpenFileDialog1.FileName, mainpath & "\settings.dat")
        applysettings()
    End Sub

    'Toolbar Text Color
    Private Sub ButtonItem137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem137.Click
        On Error Resume Next
        If choosecolor("toolbartext", Bar1.ForeColor) Then applysettings()
    End Sub

    'Toolbar Color
    Private Sub ButtonItem131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem131.Click
        On Error Resume Next
        If choosecolor("toolbarcolor", Bar1.BackColor) Then applysettings()
    End Sub

    'Default Button Text Color
    Private Sub ButtonItem133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem133.Click
        On Error Resume Next
        choosecolor("defaulttext", ColorTranslator.FromOle(HexToLong(readsetting("defaulttext", "0"))))
    End Sub

    'Default Button Color
    Private Sub ButtonItem132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem132.Click
        On Error Resume Next
        choosecolor("defaultback", ColorTranslator.FromOle(HexToLong(readsetting("defaultback", "0"))))
    End Sub

    'Default Page Background Color: also for the pages that have no colour of their own
    Private Sub ButtonItem176_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem176.Click
        On Error Resume Next
        If Not choosecolor("defaultpagecolor", BackColor) Then Exit Sub
        For page As Integer = 1 To 18
            If readsetting("page" & page & "color", "") = "" Then pagescolors(page) = readsetting("defaultpagecolor", "")
        Next
        BackColor = ColorTranslator.FromOle(HexToLong(pagescolors(currentpage)))
        drawmenu()
    End Sub

    'Restore Default Colors: empty tile colours are the tiles' own scheme colours (drawtile); the
    'page default goes back to the window's colour at the next start.
    Private Sub ButtonItem136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem136.Click
        On Error Resume Next
        WritePrivateProfileString("main", "defaulttext", "", mainpath & "\settings.dat")
        WritePrivateProfileString("main", "defaultback", "", mainpath & "\settings.dat")
        WritePrivateProfileString("main", "defaultpagecolor", Nothing, mainpath & "\settings.dat")
    End Sub

    'Menu Font: the tiles take its family and style, and its size through fontsizeoverride
    Private Sub ButtonItem135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem135.Click
        On Error Resume Next
        Dim fd As New FontDialog
        fd.Font = New Font(button1.Font.FontFamily, If(fontsizeoverride = "yes", overridesize, button1.Font.Size), button1.Font.Style)
        If fd.ShowDialog() = DialogResult.Cancel Then Exit Sub
        WritePrivateProfileString("main", "menufont", New FontConverter().ConvertToInvariantString(fd.Font), mainpath & "\settings.dat")
        applysettings()
        button72_Resize(Me, EventArgs.Empty)
    End Sub

    'EasyDesktop Help and Check for Update: the program's address
    Private Sub ButtonItem117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem117.Click, ButtonItem29.Click
        runsystem("https://www.vendor.example", "")
    End Sub

    ''' <summary>
    ''' "Prevent EasyDesktop from unloading": lockdown sets preventexitnow while locked.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If preventexitnow = 1 And e.CloseReason <> CloseReason.WindowsShutDown Then e.Cancel = True
    End Sub

End Class
