Imports DevComponents.DotNetBar
Imports Microsoft.WindowsAPICodePack.Shell

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Whether a tile is being edited through the tile menu.
    ''' </summary>
    Private editing As Boolean

    ''' <summary>
    ''' Gives tile n its pressed look: the border in the tiles' pressed-border colour.
    ''' </summary>
    Friend Sub buttondown(ByVal n As Integer)
        On Error Resume Next
        drawtile(n)
        CType(MyPanel1.Controls("button" & n), PanelEx).Style.BorderSide = eBorderSide.All
    End Sub

    ''' <summary>
    ''' Gives tile n back its normal look.
    ''' </summary>
    Friend Sub buttonup(ByVal n As Integer)
        drawtile(n)
    End Sub

    ''' <summary>
    ''' Adds the items dropped from a file manager (ShellObj) to tile droppingon of the current
    ''' page, and any further items to the next empty tiles after it. A shortcut is copied into
    ''' mainpath\links, as dropmenuitem copies one, so clearitem can delete it with its tile.
    ''' </summary>
    Friend Sub dofiledrop()
        On Error Resume Next
        If ShellObj.Count = 0 Then Exit Sub
        If locked = 1 Then
            MsgBox("Administrator lock is active." & Chr(13) & Chr(13) & "Drag and drop features are disabled.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        Dim pagefile As String = mainpath & "\page" & Format(currentpage, "#") & ".dat"
        Dim first As Integer = (currentpage - 1) * 72
        Dim tile As Integer = droppingon
        Dim returnstring As String = Space(1024)
        Dim length As Integer = GetPrivateProfileString(Format(tile, "#"), "password", "", returnstring, 1024, pagefile)
        If Strings.Left(returnstring, length) <> "" Then
            MsgBox("You can not drag and drop password protected menu buttons.", MsgBoxStyle.Critical, "EasyDesktop")
            Exit Sub
        End If
        If menutitle(first + tile) <> "" Then
            If MsgBox("Overwrite existing menu button?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "EasyDesktop") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        For Each item As ShellObject In ShellObj
            If tile > 72 Then Exit For
            Dim commandline As String = item.ParsingName
            If LCase(IO.Path.GetExtension(commandline)) = ".lnk" Then
                commandline = mainpath & "\links\" & IO.Path.GetRandomFileName.Replace(".", "") & ".lnk"
                IO.File.Copy(item.ParsingName, commandline, True)
            End If
            clearitem(first + tile)
            WritePrivateProfileString(Format(tile, "#"), "title", item.Name, pagefile)
            WritePrivateProfileString(Format(tile, "#"), "commandline", commandline, pagefile)
            menutitle(first + tile) = item.Name
            Do
                tile = tile + 1
            Loop Until tile > 72 OrElse menutitle(first + tile) = ""
        Next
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
        drawmenu()
    End Sub

    ''' <summary>
    ''' A drop on tiles 1, 2 and 9 to 14, as on their neighbours: the tile's own slot number as
    ''' text (a click) launches it, another slot number moves that tile here, and anything else
    ''' is read as shell items.
    ''' </summary>
    Private Sub tile_DragDrop(sender As Object, e As DragEventArgs) Handles button1.DragDrop, button2.DragDrop, button9.DragDrop, button10.DragDrop,
        button11.DragDrop, button12.DragDrop, button13.DragDrop, button14.DragDrop
        On Error GoTo DropFailed
        Dim n As Integer = Val(Mid(sender.Name, 7))
        buttonup(n)
        Application.DoEvents()
        If e.Data.GetDataPresent(DataFormats.Text) Then
            If Format(n + (currentpage - 1) * 72, "#") = e.Data.GetData(DataFormats.Text) Then
                launchwhat = n + (currentpage - 1) * 72
                launch()
            ElseIf IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                dropsource = Val(e.Data.GetData(DataFormats.Text))
                droptarget2 = n + (currentpage - 1) * 72
                createcache = 0
                dropmenuitem()
            End If
        Else
            ShellObj = ShellObjectCollection.FromDataObject(e.Data)
            droppingon = n
            dofiledrop()
        End If
        Exit Sub
DropFailed:
    End Sub

    ''' <summary>
    ''' A left press on tile 2 starts a move drag carrying its slot number, as on the other tiles.
    ''' </summary>
    Private Sub button2_MouseDown(sender As Object, e As MouseEventArgs) Handles button2.MouseDown
        On Error Resume Next
        buttondown(2)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            Exit Sub
        End If
        button2.DoDragDrop(Format(2 + (currentpage - 1) * 72, "#"), DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' A release on tiles 2 to 8, 70 and 71, as on the other tiles: the right button opens the
    ''' tile menu once the tile's password, if any, is given.
    ''' </summary>
    Private Sub tile_MouseUp(sender As Object, e As MouseEventArgs) Handles button2.MouseUp, button3.MouseUp, button4.MouseUp, button5.MouseUp,
        button6.MouseUp, button7.MouseUp, button8.MouseUp, button70.MouseUp, button71.MouseUp
        On Error Resume Next
        Dim n As Integer = Val(Mid(sender.Name, 7))
        buttonup(n)
        Application.DoEvents()
        If e.Button = MouseButtons.Right Then
            whichbutton = n
            editwhichbutton = n
            Dim p As Point = PointToClient(MousePosition)
            Dim checkpass As Integer = checkpassword(whichbutton)
            If checkpass = 3 Or checkpass = 2 Then
                Exit Sub
            End If
            ContextMenuStrip1.Show(Me, p)
        End If
    End Sub

    ''' <summary>
    ''' A drag leaving a tile (or the pointer leaving tile 10) gives it back its normal look, so
    ''' the dragged tile does not stay pressed.
    ''' </summary>
    Private Sub tile_DragLeave(sender As Object, e As EventArgs) Handles button10.MouseLeave,
        button1.DragLeave, button2.DragLeave, button3.DragLeave, button4.DragLeave, button5.DragLeave, button6.DragLeave, button7.DragLeave, button8.DragLeave, button9.DragLeave, button11.DragLeave,
        button12.DragLeave, button13.DragLeave, button14.DragLeave, button15.DragLeave, button16.DragLeave, button17.DragLeave, button18.DragLeave, button19.DragLeave, button20.DragLeave, button21.DragLeave,
        button22.DragLeave, button23.DragLeave, button24.DragLeave, button25.DragLeave, button26.DragLeave, button27.DragLeave, button28.DragLeave, button29.DragLeave, button30.DragLeave, button31.DragLeave,
        button32.DragLeave, button33.DragLeave, button34.DragLeave, button35.DragLeave, button36.DragLeave, button37.DragLeave, button38.DragLeave, button39.DragLeave, button40.DragLeave, button41.DragLeave,
        button42.DragLeave, button43.DragLeave, button44.DragLeave, button45.DragLeave, button46.DragLeave, button47.DragLeave, button48.DragLeave, button49.DragLeave, button50.DragLeave, button51.DragLeave,
        button52.DragLeave, button53.DragLeave, button54.DragLeave, button55.DragLeave, button56.DragLeave, button57.DragLeave, button58.DragLeave, button59.DragLeave, button60.DragLeave, button61.DragLeave,
        button62.DragLeave, button63.DragLeave, button64.DragLeave, button65.DragLeave, button66.DragLeave, button67.DragLeave, button68.DragLeave, button69.DragLeave, button70.DragLeave, button71.DragLeave,
        button72.DragLeave
        On Error Resume Next
        buttonup(Val(Mid(sender.Name, 7)))
    End Sub

    ''' <summary>
    ''' Files dragged from a file manager that carry only a file list (no "Shell IDList Array",
    ''' as under X11) are taken too, beside what each tile's own DragEnter takes.
    ''' </summary>
    Private Sub tile_DragEnter(sender As Object, e As DragEventArgs) Handles button1.DragEnter, button2.DragEnter, button3.DragEnter, button4.DragEnter, button5.DragEnter, button6.DragEnter, button7.DragEnter, button8.DragEnter, button9.DragEnter, button10.DragEnter, button11.DragEnter, button12.DragEnter,
        button13.DragEnter, button14.DragEnter, button15.DragEnter, button16.DragEnter, button17.DragEnter, button18.DragEnter, button19.DragEnter, button20.DragEnter, button21.DragEnter, button22.DragEnter, button23.DragEnter, button24.DragEnter,
        button25.DragEnter, button26.DragEnter, button27.DragEnter, button28.DragEnter, button29.DragEnter, button30.DragEnter, button31.DragEnter, button32.DragEnter, button33.DragEnter, button34.DragEnter, button35.DragEnter, button36.DragEnter,
        button37.DragEnter, button38.DragEnter, button39.DragEnter, button40.DragEnter, button41.DragEnter, button42.DragEnter, button43.DragEnter, button44.DragEnter, button45.DragEnter, button46.DragEnter, button47.DragEnter, button48.DragEnter,
        button49.DragEnter, button50.DragEnter, button51.DragEnter, button52.DragEnter, button53.DragEnter, button54.DragEnter, button55.DragEnter, button56.DragEnter, button57.DragEnter, button58.DragEnter, button59.DragEnter, button60.DragEnter,
        button61.DragEnter, button62.DragEnter, button63.DragEnter, button64.DragEnter, button65.DragEnter, button66.DragEnter, button67.DragEnter, button68.DragEnter, button69.DragEnter, button70.DragEnter, button71.DragEnter, button72.DragEnter
        On Error Resume Next
        If e.Data.GetDataPresent(DataFormats.FileDrop) And Not e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = e.AllowedEffect
        End If
    End Sub

    ''' <summary>
    ''' The pointer between the tiles shows the greeting, as over the bottom bar.
    ''' </summary>
    Private Sub MyPanel1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyPanel1.MouseMove
        On Error Resume Next
        greetingbutton = 0
        greeting()
    End Sub

    ''' <summary>
    ''' Ends the 750 ms after a launch during which launch() refuses a second one.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        doublelaunch = 0
    End Sub

End Class
