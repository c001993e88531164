' Handles two kinds of Form1 clicks: swapping the page on screen with another numbered page, and a
' palette of bar buttons that each pass their caption to a character popup. The swap asks for the
' other page through Dialog1. It sets the title, caption and starting text in shared dialog fields
' and reads the entry and the cancel flag back from them. After checks and a confirmation, it
' exchanges the two pages' .dat files through a temporary pagehold.dat, swaps their slots in the
' pagepasswords, pagenames and pagescolors arrays, writes both pages' keys to settings.dat and
' refreshes the form and both pages' menu controls. The palette handlers, BarButtonItem1 to
' BarButtonItem67, each store their caption in the shared thischar and then call showcharpopup.
Imports Microsoft.Win32
Imports Telerik.WinControls.Keyboard
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Themes
Imports Telerik.WinControls.UI.Docking
Imports ManagedVoice
Imports Telerik.WinControls.Misc
Imports Telerik.WinControls.UI.Localization
Imports DevComponents.Instrumentation
Imports DevComponents.DotNetBar.Rendering
Imports System.Drawing.Drawing2D
Imports System.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.HypertextLabel.Info
Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The user picks a second page by number, for example 9 while page 4 is shown. Every input
    ''' check runs, and the user confirms, before anything is changed, so a failed check leaves both
    ''' pages as they were. The two pages then trade their .dat files, their name, password and
    ''' colour slots, and their settings.dat keys, while the page number on screen stays
    ''' currentpage.
    ''' </summary>
    Private Sub ButtonItem138_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem138.Click
        ' From here on, any statement that raises an error is skipped and the next one runs. The
        ' remaining copies and settings writes still happen when an earlier step did not.
        On Error Resume Next
        ' Dialog1 is disposed before the shared dialog fields are filled and ShowDialog is called
        ' on it below; under Resume Next an error here does not stop the prompt.
        Dialog1.Dispose()
        ' This is reset so that a cancel flag left at 1 by an earlier dialog does not end this
        ' swap before the user answers.
        dialogcancelled = 0
        ' The "#" format prints the page number with no padding or separators, so page 12 gives
        ' "Swap Page 12".
        dialogtitle = "Swap Page " & Format(currentpage, "#")
        ' The caption ends with a line break and a run of spaces, so for page 4 the prompt shows
        ' "Swap page 4 with" followed by an indented second line.
        dialogcaption = "Swap page " & Format(currentpage, "#") & " with" & vbCrLf & "            "
        ' dialogtext goes in as "page" and is read back as the user's entry. If it comes back
        ' unchanged, the digit check below rejects it.
        dialogtext = "page"
        dialogpassword = 0
        ' Results come back through the shared fields. dialogcancelled equal to 1 means leave
        ' without changes, and dialogtext holds the entry.
        Dialog1.ShowDialog()
        ' Leaving here, before any validation, keeps a cancelled prompt from also showing the
        ' page-number error, which the unchanged "page" text would otherwise trigger.
        If dialogcancelled = 1 Then
            Exit Sub
        End If
        ' newpage starts at 0 and keeps that value unless Convert.ToInt32 succeeds, which the zero
        ' check below relies on.
        Dim newpage As Integer
        ' formerpass, formername and formercolor carry the current page's settings across the
        ' overwrite that follows; they are filled only after the user confirms.
        Dim formerpass As String
        Dim formername As String
        Dim formercolor As String

        ' result1 takes the MsgBox answer as a plain integer, which is then compared with
        ' MsgBoxResult.No.
        Dim result1 As Integer
        ' This is never assigned. It only supplies an empty event argument for the direct handler
        ' call at the end.
        Dim e1 As EventArgs
        ' An empty entry gets its own test here; the digit pattern below would reject it as well,
        ' since its + needs at least one character.
        If dialogtext = "" Then
            MsgBox("You must enter a page number to swap with.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' Only digits and spaces pass here. The number's range is checked separately further down.
        If System.Text.RegularExpressions.Regex.IsMatch(dialogtext, "^[0-9 ]+$") = False Then
            ' Every rejection in this method uses this same text and title, including the
            ' self-swap and range cases further down, so the box does not say which rule failed.
            MsgBox("You must enter a page number to swap with.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' Spaces around the digits, which the pattern lets through, are ignored by the conversion,
        ' so " 7 " becomes 7.
        newpage = Convert.ToInt32(dialogtext)
        ' There is no page 0 to swap with (an entry such as "7 7" that fails to convert also leaves 0).
        If newpage = 0 Then
            ' Entries too large for an Integer, such as 99999999999, also land here. They pass the
            ' digit check, the conversion raises an overflow that Resume Next skips, and newpage
            ' keeps its 0.
            MsgBox("You must enter a page number to swap with.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' Swapping a page with itself is rejected, since there would be nothing to exchange.
        If newpage = currentpage Then
            MsgBox("You must enter a page number to swap with.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' The arrays are indexed by page number, so this range check has to stay ahead of the
        ' first pagepasswords(newpage) lookup. Entries such as "19" pass the digit check
        ' and are stopped here.
        If newpage < 1 Or newpage > 18 Then
            ' Valid numbers run from 1 to 18, one for each pair of page controls refreshed at the
            ' end of this method.
            MsgBox("You must enter a page number to swap with.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' Only the other page's password is checked. A password on the current page is allowed and
        ' travels with its contents to the other page number.
        If pagepasswords(newpage) <> "" Then
            MsgBox("You can not swap with a password protected page.", vbCritical, "EasyDesktop")
            Exit Sub
        End If
        ' For pages 4 and 9 the box reads "Page 4 and 9 will be swapped.", then a blank line from
        ' the two vbCr characters, then "Are you sure?".
        result1 = MsgBox("Page " & Format(currentpage, "#") & " and " & Format(newpage, "#") & " will be swapped." & vbCr & vbCr & "Are you sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "EasyDesktop")
        ' With a Yes/No box, any answer other than No goes on with the swap.
        If result1 = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The wait cursor covers the file copies and settings writes that follow.
        Me.Cursor = Cursors.WaitCursor
        ' The current page's password, name and colour are kept here because the next lines
        ' overwrite those slots with the other page's values. They are given to the other page
        ' further down.
        formerpass = pagepasswords(currentpage)
        formername = pagenames(currentpage)
        formercolor = pagescolors(currentpage)
        ' The current page's file is moved aside first because the next page copy overwrites it.
        ' With pages 4 and 9 the order is page4.dat to pagehold.dat, page9.dat over page4.dat,
        ' pagehold.dat over page9.dat, and then pagehold.dat is deleted. The True flag lets any
        ' pagehold.dat already on disk be replaced.
        File.Copy(mainpath & "\page" & Format(currentpage, "#") & ".dat", mainpath & "\pagehold.dat", True)
        ' The password check above let through only an empty password on the other page, so the
        ' current page number ends the swap with an empty password.
        pagepasswords(currentpage) = pagepasswords(newpage)
        pagenames(currentpage) = pagenames(newpage)
        ' The window title follows the name now held by the current page. After taking a page
        ' named Notes it reads "Notes - EasyDesktop 10".
        Me.Text = pagenames(currentpage) & " - EasyDesktop 10"
        ' Colours are stored as strings in pagescolors. The current slot's string goes through
        ' HexToLong and is read as an OLE colour on the next line.
        pagescolors(currentpage) = pagescolors(newpage)
        ' BackColor is the form's own property, so the whole form takes the colour that now
        ' belongs to page currentpage.
        BackColor = ColorTranslator.FromOle(HexToLong(pagescolors(currentpage)))
        ' The overwrite flag is needed because the current page's file already exists; its old
        ' contents are safe in the hold file.
        File.Copy(mainpath & "\page" & Format(newpage, "#") & ".dat", mainpath & "\page" & Format(currentpage, "#") & ".dat", True)
        ' Settings are stored as keys in section "main" of settings.dat, named by page number.
        ' Page 3, for example, uses page3name, page3password and page3color.
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "name", pagenames(currentpage), mainpath & "\settings.dat")
        ' These three writes for the current page run after its file has been replaced, so the
        ' keys for this page number describe the contents now stored under it.
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "password", pagepasswords(currentpage), mainpath & "\settings.dat")
        WritePrivateProfileString("main", "page" & Format(currentpage, "#") & "color", pagescolors(currentpage), mainpath & "\settings.dat")
        ' The other page receives the values saved before the first overwrite, which completes the
        ' exchange in memory. Its settings are written only after its file has been restored.
        pagepasswords(newpage) = formerpass
        pagenames(newpage) = formername
        pagescolors(newpage) = formercolor
        ' The hold file now carries what was the current page, so it becomes the other page's
        ' file.
        File.Copy(mainpath & "\pagehold.dat", mainpath & "\page" & Format(newpage, "#") & ".dat", True)
        ' The hold file is deleted only after its contents have been copied to the other page's
        ' file.
        File.Delete(mainpath & "\pagehold.dat")
        ' The values come from the saved former fields by way of the array slots. When pages 4 and
        ' 9 are swapped, page9name receives what page4name held before the swap.
        WritePrivateProfileString("main", "page" & Format(newpage, "#") & "name", pagenames(newpage), mainpath & "\settings.dat")
        ' A password is written under the other page's number only if the current page had one,
        ' because formerpass was taken from the current page.
        WritePrivateProfileString("main", "page" & Format(newpage, "#") & "password", pagepasswords(newpage), mainpath & "\settings.dat")
        WritePrivateProfileString("main", "page" & Format(newpage, "#") & "color", pagescolors(newpage), mainpath & "\settings.dat")
        ' Pages 1 to 9 use ButtonItem(100 + n) for the menu text and ButtonItem(n + 3) for the
        ' tooltip, so page 5 maps to ButtonItem105 and ButtonItem8. Pages 10 to 18 use ButtonMenuN
        ' and ButtonPageN. Only the block matching currentpage runs.
        If currentpage = 1 Then
            ' Only the menu text and tooltip change here. The window title and background were
            ' already set from the same slot further up.
            ButtonItem101.Text = pagenames(currentpage)
            ButtonItem4.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 2 Then
            ButtonItem102.Text = pagenames(currentpage)
            ButtonItem5.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 3 Then
            ButtonItem103.Text = pagenames(currentpage)
            ButtonItem6.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 4 Then
            ButtonItem104.Text = pagenames(currentpage)
            ButtonItem7.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 5 Then
            ButtonItem105.Text = pagenames(currentpage)
            ButtonItem8.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 6 Then
            ButtonItem106.Text = pagenames(currentpage)
            ButtonItem9.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 7 Then
            ButtonItem107.Text = pagenames(currentpage)
            ButtonItem10.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 8 Then
            ButtonItem108.Text = pagenames(currentpage)
            ButtonItem11.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 9 Then
            ButtonItem109.Text = pagenames(currentpage)
            ButtonItem12.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 10 Then
            ' Page 10 is the first page whose number appears directly in its control names,
            ' ButtonMenu10 and ButtonPage10.
            ButtonMenu10.Text = pagenames(currentpage)
            ButtonPage10.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 11 Then
            ButtonMenu11.Text = pagenames(currentpage)
            ButtonPage11.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 12 Then
            ButtonMenu12.Text = pagenames(currentpage)
            ButtonPage12.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 13 Then
            ButtonMenu13.Text = pagenames(currentpage)
            ButtonPage13.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 14 Then
            ButtonMenu14.Text = pagenames(currentpage)
            ButtonPage14.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 15 Then
            ButtonMenu15.Text = pagenames(currentpage)
            ButtonPage15.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 16 Then
            ButtonMenu16.Text = pagenames(currentpage)
            ButtonPage16.Tooltip = pagenames(currentpage)
        End If
        If currentpage = 17 Then
            ButtonMenu17.Text = pagenames(currentpage)
            ButtonPage17.Tooltip = pagenames(currentpage)
        End If
        ' Page 18 is the last block and matches the upper bound of the range check, so each
        ' accepted currentpage from 1 to 18 updates exactly one pair of controls.
        If currentpage = 18 Then
            ButtonMenu18.Text = pagenames(currentpage)
            ButtonPage18.Tooltip = pagenames(currentpage)
        End If
        ' Both swapped pages changed name, so the other page's controls are refreshed too. They
        ' follow the same number-to-control mapping as the blocks above.
        If newpage = 1 Then
            ' newpage never equals currentpage at this point, so this second set always updates a
            ' different pair of controls from the first.
            ButtonItem101.Text = pagenames(newpage)
            ButtonItem4.Tooltip = pagenames(newpage)
        End If
        If newpage = 2 Then
            ButtonItem102.Text = pagenames(newpage)
            ButtonItem5.Tooltip = pagenames(newpage)
        End If
        If newpage = 3 Then
            ButtonItem103.Text = pagenames(newpage)
            ButtonItem6.Tooltip = pagenames(newpage)
        End If
        If newpage = 4 Then
            ButtonItem104.Text = pagenames(newpage)
            ButtonItem7.Tooltip = pagenames(newpage)
        End If
        If newpage = 5 Then
            ButtonItem105.Text = pagenames(newpage)
            ButtonItem8.Tooltip = pagenames(newpage)
        End If
        If newpage = 6 Then
            ButtonItem106.Text = pagenames(newpage)
            ButtonItem9.Tooltip = pagenames(newpage)
        End If
        If newpage = 7 Then
            ButtonItem107.Text = pagenames(newpage)
            ButtonItem10.Tooltip = pagenames(newpage)
        End If
        If newpage = 8 Then
            ButtonItem108.Text = pagenames(newpage)
            ButtonItem11.Tooltip = pagenames(newpage)
        End If
        If newpage = 9 Then
            ButtonItem109.Text = pagenames(newpage)
            ButtonItem12.Tooltip = pagenames(newpage)
        End If
        If newpage = 10 Then
            ' Swapping page 4 with page 12, for example, updates ButtonItem104 and ButtonItem7 in
            ' the first set and ButtonMenu12 and ButtonPage12 here.
            ButtonMenu10.Text = pagenames(newpage)
            ButtonPage10.Tooltip = pagenames(newpage)
        End If
        If newpage = 11 Then
            ButtonMenu11.Text = pagenames(newpage)
            ButtonPage11.Tooltip = pagenames(newpage)
        End If
        If newpage = 12 Then
            ButtonMenu12.Text = pagenames(newpage)
            ButtonPage12.Tooltip = pagenames(newpage)
        End If
        If newpage = 13 Then
            ButtonMenu13.Text = pagenames(newpage)
            ButtonPage13.Tooltip = pagenames(newpage)
        End If
        If newpage = 14 Then
            ButtonMenu14.Text = pagenames(newpage)
            ButtonPage14.Tooltip = pagenames(newpage)
        End If
        If newpage = 15 Then
            ButtonMenu15.Text = pagenames(newpage)
            ButtonPage15.Tooltip = pagenames(newpage)
        End If
        If newpage = 16 Then
            ButtonMenu16.Text = pagenames(newpage)
            ButtonPage16.Tooltip = pagenames(newpage)
        End If
        If newpage = 17 Then
            ButtonMenu17.Text = pagenames(newpage)
            ButtonPage17.Tooltip = pagenames(newpage)
        End If
        If newpage = 18 Then
            ButtonMenu18.Text = pagenames(newpage)
            ButtonPage18.Tooltip = pagenames(newpage)
        End If
        ' The handler is called directly rather than through its control. The sender is the boxed
        ' enum value VariantType.Null and e1 is still Nothing, so that handler gets neither a real
        ' sender nor real event data.
        ButtonItem122_Click(VariantType.Null, e1)
    End Sub

    ''' <summary>
    ''' Each palette button's caption is the character it offers. It is stored in the shared
    ''' thischar before showcharpopup runs, and every BarButtonItem handler below repeats this
    ''' pattern with its own caption.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Any error jumps to Err_, which sits at the end of the method with no statements. The
        ' error is dropped and the click does nothing further.
        On Error GoTo Err_
        ' The caption is read when the click happens, so a caption changed at run time is what
        ' gets stored.
        thischar = BarButtonItem1.Caption
        ' An error raised inside showcharpopup also jumps to Err_, and by then thischar already
        ' holds this button's caption.
        showcharpopup()
' The normal path leaves here, so Err_ is reached only by the jump from an error.
Exit_Err_:
        Exit Sub
Err_:
    End Sub

    ''' <summary>
    ''' sender and e are not read. The caption comes from the named field, so each handler is tied
    ''' to its own item both by name and by its Handles clause.
    ''' </summary>
    Private Sub BarButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem2.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:
    End Sub

    ''' <summary>
    ''' Renaming a bar item means updating two places in its handler, the Handles clause and the
    ''' Caption reference, because the item is named in both.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem3.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        On Error GoTo Err_
        ' Each click replaces thischar, so it holds only the most recent palette button's caption;
        ' earlier characters are not kept.
        thischar = BarButtonItem4.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem5.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem6_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem6.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
        On Error GoTo Err_
        ' A failure in either statement skips whatever is left of the handler and leaves through
        ' Err_ without a message.
        thischar = BarButtonItem7.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem8_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem8.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem9_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem9.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem9.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem10_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem10.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem10.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem11_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem11.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem11.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem12_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem12.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem12.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem13_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem13.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem13.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem14.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem15_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem15.ItemClick
        On Error GoTo Err_
        ' Nothing between this assignment and the call changes thischar, so the popup is opened
        ' with this button's caption in place.
        thischar = BarButtonItem15.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem16_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem16.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem16.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem17_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem17.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem17.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem18_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem18.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem18.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem19_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem19.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem19.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem20_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem20.ItemClick
        On Error GoTo Err_
        ' Clicking the same button again stores the same caption, so repeated clicks call
        ' showcharpopup with an unchanged thischar.
        thischar = BarButtonItem20.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem21_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem21.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem21.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem22_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem22.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem22.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem23_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem23.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem23.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem24_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem24.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem24.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem25_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem25.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem25.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem27_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem27.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem27.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem28_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem28.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem29_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem29.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem29.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem30_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem30.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem30.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem31_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem31.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem31.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem32_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem32.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem32.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:
    End Sub

    Private Sub BarButtonItem33_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem33.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem33.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem34_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem34.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem34.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' This works like the other palette handlers; it only sits out of numeric order after
    ''' BarButtonItem34.
    ''' </summary>
    Private Sub BarButtonItem26_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem26.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem26.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:
    End Sub

    Private Sub BarButtonItem35_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem35.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem35.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem36_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem36.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem36.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem37_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem37.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem37.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem38_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem38.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem38.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem39_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem39.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem39.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem40_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem40.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem40.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem41_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem41.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem41.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' If reading the caption raises an error, the jump to Err_ skips showcharpopup, so no popup
    ''' opens with a thischar left from an earlier click.
    ''' </summary>
    Private Sub BarButtonItem42_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem42.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem42.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem43_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem43.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem43.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem44_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem44.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem44.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem45_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem45.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem45.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem46_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem46.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem46.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem47_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem47.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem47.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' The handler takes its character only from the caption, so two buttons with identical
    ''' captions lead to identical calls.
    ''' </summary>
    Private Sub BarButtonItem48_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem48.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem48.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem49_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem49.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem49.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem50_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem50.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem50.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem51_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem51.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem51.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem52_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem52.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem52.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem53_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem53.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem53.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem54_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem54.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem54.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem55_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem55.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem55.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem56_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem56.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem56.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem57_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem57.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem57.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem58_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem58.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem58.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem59_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem59.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem59.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' e is not used. Because the item is named directly, a copy of this handler made for a new
    ''' button must change both that name and the Handles clause.
    ''' </summary>
    Private Sub BarButtonItem60_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem60.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem60.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem61_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem61.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem61.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem62_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem62.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem62.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem63_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem63.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem63.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem64_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem64.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem64.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    Private Sub BarButtonItem65_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem65.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem65.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' Err_ has no statements, so if the popup call fails the user sees no message and no other
    ''' response.
    ''' </summary>
    Private Sub BarButtonItem66_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem66.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem66.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

    ''' <summary>
    ''' BarButtonItem67 is the last palette handler and follows the same caption-then-popup pattern
    ''' as the rest.
    ''' </summary>
    Private Sub BarButtonItem67_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem67.ItemClick
        On Error GoTo Err_
        thischar = BarButtonItem67.Caption
        ' thischar is set first, so it already holds this caption when showcharpopup is called.
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:

    End Sub

End Class
