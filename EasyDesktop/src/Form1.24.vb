' Fills a drop-down panel with up to thirteen pie micro-charts showing used and free space for
' removable, fixed and RAM drives. It also records each charted drive's root in spacedrives so
' that clicking chart N opens that drive through ShowProps. Other handlers open Explorer at
' program and Start menu folders, and snap the form to the screen working area when
' forcefullscreen is 1. One menu handler sets the selected button's icon code to "13", saves it to
' icons.dat and to the page's settings file, then redraws with drawmenu. The chart clicks depend
' on the popup handler having run first, because only that handler writes spacedrives.
Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Shell
Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Containers and charts are used in pairs: ItemContainerN holds MicroChartN, and N is the
    ''' drive slot counted by drivenumber in the popup handler. Hiding a container hides its chart.
    ''' </summary>
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart1 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart2 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart3 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer7 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart7 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents MicroChart6 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents MicroChart5 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents MicroChart4 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart8 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart9 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart10 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart11 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer12 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart12 As DevComponents.DotNetBar.MicroChartItem
    Friend WithEvents ItemContainer13 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents MicroChart13 As DevComponents.DotNetBar.MicroChartItem


    ''' <summary>
    ''' Rebuilds every drive chart each time the popup opens. It scans letters a to z, gives each
    ''' removable, fixed or RAM drive the next slot 1 to 13, and fills that slot's chart, caption
    ''' and tooltips. It stops once slot 13 is used.
    ''' </summary>
    Private Sub ButtonItem123_PopupOpen(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.PopupOpenEventArgs) Handles ButtonItem123.PopupOpen

        ' After an error, execution carries on at the next statement. A failed read therefore
        ' leaves that variable with whatever it held before, and the method always reaches the
        ' line that restores the cursor.
        On Error Resume Next

        ' Despite the names, total receives the drive's free space and used receives its full
        ' size. The percentage and both caption strings rely on this pairing.
        Dim total As Double
        Dim used As Double
        Dim percent As Integer

        Dim drive As System.IO.DriveInfo
        Dim drivetype As Integer
        Dim drivetypestring As String
        ' The loop below overwrites this start value. It runs over the character codes 97 to 122.
        Dim driveletter As Integer = Asc("a")

        Dim drivefreestring As String
        Dim drivetotalstring As String

        ' Starts at zero on every popup and counts the slots handed out. It is also the index
        ' written into spacedrives.
        Dim drivenumber As Integer
        Dim volumelabel As String

        ' The wait cursor and DoEvents let the cursor change appear before the drive scan, which
        ' can be slow on removable or sleeping drives.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        ' All slots are hidden first, so after the scan only the slots that receive a ready drive
        ' are visible.
        ItemContainer1.Visible = False
        ItemContainer2.Visible = False
        ItemContainer3.Visible = False
        ItemContainer4.Visible = False
        ItemContainer5.Visible = False
        ItemContainer6.Visible = False
        ItemContainer7.Visible = False
        ItemContainer8.Visible = False
        ItemContainer9.Visible = False
        ItemContainer10.Visible = False
        ItemContainer11.Visible = False
        ItemContainer12.Visible = False
        ItemContainer13.Visible = False

        ' Clearing is needed because each pass adds two data points per chart. Without it,
        ' reopening the popup would keep adding slices next to the old ones.
        MicroChart1.DataPoints.Clear()
        MicroChart2.DataPoints.Clear()
        MicroChart3.DataPoints.Clear()
        MicroChart4.DataPoints.Clear()
        MicroChart5.DataPoints.Clear()
        MicroChart6.DataPoints.Clear()
        MicroChart7.DataPoints.Clear()
        MicroChart8.DataPoints.Clear()
        MicroChart9.DataPoints.Clear()
        MicroChart10.DataPoints.Clear()
        MicroChart11.DataPoints.Clear()
        MicroChart12.DataPoints.Clear()
        MicroChart13.DataPoints.Clear()

        For driveletter = Asc("a") To Asc("z")

            ' DriveInfo accepts a bare letter such as "c" and treats it as that drive's root.
            drive = New System.IO.DriveInfo(Chr(driveletter))


            drivetype = drive.DriveType

            ' In the DriveType enumeration, 0 is Unknown and 1 is NoRootDirectory. This test
            ' therefore skips letters with no mounted volume.
            If drivetype >= 2 Then


                ' Codes 2 to 6 are Removable, Fixed, Network, CDRom and Ram, and each overwrites
                ' this default.
                drivetypestring = "Unknown"
                If drivetype = 2 Then drivetypestring = "Removable"

                If drivetype = 3 Then drivetypestring = "Hard Disk"

                If drivetype = 4 Then drivetypestring = "Network/Remote"

                If drivetype = 5 Then drivetypestring = "CD-ROM"

                If drivetype = 6 Then drivetypestring = "RAM Disk"

                ' Only removable, fixed and RAM drives get a chart. Network and CD-ROM drives
                ' receive a label but take no slot.
                If drivetype = 2 Or drivetype = 3 Or drivetype = 6 Then

                    ' The slot is taken before the readiness check. An empty removable drive
                    ' therefore uses up a slot number and a spacedrives entry, yet its container
                    ' stays hidden. For example, if D: is not ready, E: lands in slot 2 and slot 1
                    ' stays hidden.
                    drivenumber = drivenumber + 1

                    ' Stores the root in the form "c:\" under the same index that the
                    ' MicroChartN_Click handlers read.
                    spacedrives(drivenumber) = Chr(driveletter) & ":\"

                    ' A drive that is not ready skips all the size reads and jumps straight to the
                    ' slot-limit check.
                    If drive.IsReady = False Then GoTo NextDrive

                    total = drive.TotalFreeSpace
                    used = drive.TotalSize
                    ' Int rounds down, so the used share is 100 minus the free share, floored. For
                    ' example, 300 GB free of 900 GB gives 33.33% free, so 66.67 is floored to 66%
                    ' used.
                    percent = Int(100.0 - ((total / used) * 100.0))

                    volumelabel = drive.VolumeLabel
                    ' The bullet separator is added only when a label exists, so an unlabeled
                    ' drive's caption ends at the type name.
                    If volumelabel <> "" Then volumelabel = "  •  " & volumelabel

                    ' The thresholds are decimal (10^12, 10^9, 10^6, 10^4) but the divisors are
                    ' powers of 1024. A value just past a threshold can therefore show less than
                    ' one unit; for example, 1,000,000,000 bytes gives 0.93 GB. Below 10,000 this
                    ' byte string is kept.
                    drivefreestring = Format(total, "0") & " Bytes"
                    If total >= 1000000000000 Then

                        Dim tb_size As Double = total / 1024 / 1024 / 1024 / 1024

                        ' A value from 10^12 bytes up to just under 1024^4 bytes is less than 1 TB
                        ' in binary units, so it goes to the GB branch instead. The multiplied
                        ' tb_size is not used there. For example, 1.05e12 bytes gives 0.955 TB, so
                        ' it is shown as 977.88 GB.
                        If tb_size < 1 Then
                            tb_size = tb_size * 1024
GoTo GetGB
                        End If

                        drivefreestring = Format(tb_size, "0.00") & " TB"
                    Else
' This branch is reached either through the Else path or by the jump from the TB branch. Both
' routes work out the GB value again from total.
GetGB:
                        If total >= 1000000000 Then

                            Dim gb_size As Double = total / 1024 / 1024 / 1024

                            drivefreestring = Format(gb_size, "0.00") & " GB"
                        Else

                            If total >= 1000000 Then

                                Dim mb_size As Double = total / 1024 / 1024

                                drivefreestring = Format(mb_size, "0.00") & " MB"
                            Else

                                ' Sizes under 10,000 bytes match none of these branches and keep
                                ' the plain byte string set above.
                                If total >= 10000 Then

                                    Dim k_size As Double = total / 1024

                                    drivefreestring = Format(k_size, "0.00") & " KB"
                                End If
                            End If
                        End If
                    End If

                    ' The parentheses are added after the unit is chosen, so every branch, the
                    ' byte fallback included, is wrapped the same way.
                    drivefreestring = "( " & drivefreestring & " )"


                    ' Uses the same ladder as the free-space string, with the same decimal
                    ' thresholds and binary divisors, applied to the drive's full size.
                    drivetotalstring = Format(used, "0") & " Bytes"

                    If used >= 1000000000000 Then

                        Dim tb_size As Double = used / 1024 / 1024 / 1024 / 1024

                        If tb_size < 1 Then
                            tb_size = tb_size * 1024
' Does the same as the free-space jump: a size of at least 10^12 bytes but under 1 TB in binary
' units is shown in GB.
GoTo GetGB2
                        End If

                        drivetotalstring = Format(tb_size, "0.00") & " TB"
                    Else
GetGB2:
                        If used >= 1000000000 Then

                            Dim gb_size As Double = used / 1024 / 1024 / 1024

                            drivetotalstring = Format(gb_size, "0.00") & " GB"
                        Else

                            If used >= 1000000 Then

                                Dim mb_size As Double = used / 1024 / 1024

                                drivetotalstring = Format(mb_size, "0.00") & " MB"
                            Else

                                If used >= 10000 Then

                                    Dim k_size As Double = used / 1024

                                    drivetotalstring = Format(k_size, "0.00") & " KB"
                                End If
                            End If
                        End If
                    End If

                    drivetotalstring = "( " & drivetotalstring & " )"

                    ' Each of the thirteen slot blocks does the same thing. It shows the container
                    ' and adds the used slice first (colour index 0, crimson) and the free slice
                    ' second (index 1, green). The caption is "Drive C  •  type  •  label"
                    ' followed by a line feed and "(free)  of  (size)  free". The "#" format turns
                    ' 0 into an empty string, so a 0% slice's tooltip reads just "% used" or "%
                    ' free".
                    If drivenumber = 1 Then
                        ItemContainer1.Visible = True
                        MicroChart1.DataPoints.Add(percent)
                        MicroChart1.DataPoints.Add(100 - percent)
                        MicroChart1.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart1.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart1.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart1.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    ' Slot 2 works like slot 1 and uses MicroChart2 and spacedrives(2).
                    If drivenumber = 2 Then
                        ItemContainer2.Visible = True
                        MicroChart2.DataPoints.Add(percent)
                        MicroChart2.DataPoints.Add(100 - percent)
                        MicroChart2.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart2.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart2.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart2.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 3 Then
                        ItemContainer3.Visible = True
                        MicroChart3.DataPoints.Add(percent)
                        MicroChart3.DataPoints.Add(100 - percent)
                        MicroChart3.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart3.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart3.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart3.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 4 Then
                        ItemContainer4.Visible = True
                        MicroChart4.DataPoints.Add(percent)
                        MicroChart4.DataPoints.Add(100 - percent)
                        MicroChart4.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart4.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart4.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart4.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 5 Then
                        ItemContainer5.Visible = True
                        MicroChart5.DataPoints.Add(percent)
                        MicroChart5.DataPoints.Add(100 - percent)
                        MicroChart5.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart5.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart5.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart5.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    ' Slot 6 repeats the pattern. The caption and tooltips take their values from
                    ' the current letter's variables, so each slot shows only the drive that
                    ' claimed it during this pass.
                    If drivenumber = 6 Then
                        ItemContainer6.Visible = True
                        MicroChart6.DataPoints.Add(percent)
                        MicroChart6.DataPoints.Add(100 - percent)
                        MicroChart6.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart6.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart6.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart6.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 7 Then
                        ItemContainer7.Visible = True
                        MicroChart7.DataPoints.Add(percent)
                        MicroChart7.DataPoints.Add(100 - percent)
                        MicroChart7.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart7.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart7.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart7.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 8 Then
                        ItemContainer8.Visible = True
                        MicroChart8.DataPoints.Add(percent)
                        MicroChart8.DataPoints.Add(100 - percent)
                        MicroChart8.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart8.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart8.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart8.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 9 Then
                        ItemContainer9.Visible = True
                        MicroChart9.DataPoints.Add(percent)
                        MicroChart9.DataPoints.Add(100 - percent)
                        MicroChart9.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart9.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart9.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart9.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 10 Then
                        ItemContainer10.Visible = True
                        MicroChart10.DataPoints.Add(percent)
                        MicroChart10.DataPoints.Add(100 - percent)
                        MicroChart10.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart10.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart10.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart10.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 11 Then
                        ItemContainer11.Visible = True
                        MicroChart11.DataPoints.Add(percent)
                        MicroChart11.DataPoints.Add(100 - percent)
                        MicroChart11.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart11.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart11.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart11.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    If drivenumber = 12 Then
                        ItemContainer12.Visible = True
                        MicroChart12.DataPoints.Add(percent)
                        MicroChart12.DataPoints.Add(100 - percent)
                        MicroChart12.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart12.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart12.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart12.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If

                    ' Slot 13 is the last chart. After it is filled, the check at NextDrive ends
                    ' the scan.
                    If drivenumber = 13 Then
                        ItemContainer13.Visible = True
                        MicroChart13.DataPoints.Add(percent)
                        MicroChart13.DataPoints.Add(100 - percent)
                        MicroChart13.DataPointTooltips = New List(Of String)({Format(percent, "#") & "% used", Format(100 - percent, "#") & "% free"})
                        MicroChart13.PieChartStyle.SliceColors(0) = Color.Crimson
                        MicroChart13.PieChartStyle.SliceColors(1) = Color.Green
                        MicroChart13.Text = "Drive " & UCase(Chr(driveletter)) & "  •  " & drivetypestring & volumelabel & Chr(10) & drivefreestring & "  of  " & drivetotalstring & "  free"

                    End If
                End If
            End If

NextDrive:
            ' Ends the letter scan once all thirteen slots are handed out, so later drives are
            ' never counted and drivenumber never goes past 13.
            If drivenumber = 13 Then Exit For

        Next driveletter

        ' Because errors are resumed, this line is reached even when a drive read fails, so the
        ' wait cursor is always cleared.
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Each chart click passes the root recorded for its slot during the last popup scan, along
    ''' with this form's window handle, to ShowProps. Errors from a slot that was never filled are
    ''' suppressed.
    ''' </summary>
    Private Sub MicroChart2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart2.Click

        On Error Resume Next
        ShowProps(spacedrives(2), Me.Handle)

    End Sub

    Private Sub MicroChart3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart3.Click

        On Error Resume Next
        ShowProps(spacedrives(3), Me.Handle)
    End Sub

    ''' <summary>
    ''' Works like the slot 2 handler; the index must stay equal to the chart's number so that it
    ''' matches the popup's slot numbering.
    ''' </summary>
    Private Sub MicroChart4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart4.Click

        On Error Resume Next
        ShowProps(spacedrives(4), Me.Handle)

    End Sub

    Private Sub MicroChart5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart5.Click

        On Error Resume Next
        ShowProps(spacedrives(5), Me.Handle)
    End Sub

    Private Sub MicroChart6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart6.Click

        On Error Resume Next
        ShowProps(spacedrives(6), Me.Handle)
    End Sub

    Private Sub MicroChart7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart7.Click

        On Error Resume Next
        ShowProps(spacedrives(7), Me.Handle)
    End Sub

    Private Sub MicroChart8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart8.Click

        On Error Resume Next
        ShowProps(spacedrives(8), Me.Handle)
    End Sub

    Private Sub MicroChart9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart9.Click


        On Error Resume Next
        ShowProps(spacedrives(9), Me.Handle)
    End Sub

    Private Sub MicroChart10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart10.Click

        On Error Resume Next
        ShowProps(spacedrives(10), Me.Handle)
    End Sub

    Private Sub MicroChart11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart11.Click

        On Error Resume Next
        ShowProps(spacedrives(11), Me.Handle)
    End Sub

    Private Sub MicroChart12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart12.Click

        On Error Resume Next
        ShowProps(spacedrives(12), Me.Handle)
    End Sub

    ''' <summary>
    ''' Slot 13 is the highest index that the popup handler writes to spacedrives.
    ''' </summary>
    Private Sub MicroChart13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroChart13.Click

        On Error Resume Next
        ShowProps(spacedrives(13), Me.Handle)
    End Sub


    ''' <summary>
    ''' Starts Explorer with the /e switch and a shell namespace identifier as its argument. If the
    ''' launch fails, the error is suppressed.
    ''' </summary>
    Private Sub ButtonItem98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem98.Click
        On Error Resume Next

        Process.Start("explorer.exe", "/e,::{20D04FE0-3AEA-1069-A2D8-08002B30309D}")

    End Sub


    ''' <summary>
    ''' On a 64-bit system, the path is built from the drive part of ProgramFiles plus "Program
    ''' Files", whichever folder that variable names in this process. For example, "C:\Program Files
    ''' (x86)" becomes "C:\Program Files".
    ''' </summary>
    Private Sub ButtonItem125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem125.Click

        On Error Resume Next

        Dim res As New Process

        If System.Environment.Is64BitOperatingSystem = True Then


            Dim thepath As String

            ' Strings.Left with 3 keeps only the drive root, such as "C:\". This assumes
            ' ProgramFiles begins with a drive letter.
            thepath = Strings.Left(System.Environment.GetEnvironmentVariable("ProgramFiles"), 3) & "Program Files"

            With res
                ' Shell execute lets a folder path be "started", which opens it in the shell's
                ' default folder view.
                .StartInfo.UseShellExecute = True
                .StartInfo.Arguments = ""
                .StartInfo.FileName = thepath
                .Start()
            End With

        Else

            ' On a 32-bit system, the ProgramFiles value is opened as it is.
            With res
                .StartInfo.UseShellExecute = True
                .StartInfo.Arguments = ""
                .StartInfo.FileName = System.Environment.GetEnvironmentVariable("ProgramFiles")
                .Start()
            End With


        End If

    End Sub


    ''' <summary>
    ''' Opens the folder named by the ProgramFiles(x86) variable. If that variable is not set, the
    ''' file name is Nothing, Start raises an error, On Error Resume Next suppresses it, and nothing
    ''' opens.
    ''' </summary>
    Private Sub ButtonItem126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem126.Click

        On Error Resume Next

        Dim res As New Process

        With res
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = ""
            .StartInfo.FileName = System.Environment.GetEnvironmentVariable("ProgramFiles(x86)")
            .Start()
        End With


    End Sub

    Private Sub button55_Click(sender As Object, e As EventArgs) Handles button55.Click

    End Sub

    ''' <summary>
    ''' While forcefullscreen is 1, any resize is undone by pushing the form back to the working
    ''' area, which is the screen minus the taskbar. Setting Width or Height can raise SizeChanged
    ''' again, but the nested call assigns the same values, so the bounds settle.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        On Error Resume Next
        If forcefullscreen = 1 Then
            Me.Left = SystemInformation.WorkingArea.Left
            Me.Top = SystemInformation.WorkingArea.Top
            Me.Width = SystemInformation.WorkingArea.Width
            Me.Height = SystemInformation.WorkingArea.Height
        End If

    End Sub

    Private Sub Form1_StyleChanged(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Opens the current user's Start menu programs folder. Nothing happens when kiosk is 1.
    ''' </summary>
    Private Sub ButtonItem121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem121.Click

        Dim path As String
        Dim startmenu As String

        On Error Resume Next

        If kiosk = 1 Then Exit Sub

        ' This is the current user's Start menu folder, not the all-users one.
        startmenu = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)

        path = startmenu + "\Programs"
        ' If the Programs subfolder does not exist, the Start menu root is opened instead.
        If System.IO.Directory.Exists(path) = False Then path = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)

        Dim res1 As New Process
        With res1
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = ""
            .StartInfo.FileName = path
            .Start()
        End With


    End Sub

    ''' <summary>
    ''' Sets the edited button on the current page to icon code "13". The code is saved in two
    ''' places, the icons array file and the page's settings file, and the menu is then redrawn.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click

        ' Any failure jumps to SaveFailed, which closes file number 1 and shows the error text. No
        ' part of the save is rolled back.
        On Error GoTo SaveFailed


        Dim afile As String

        ' Pages 1 to 18 each have their own file under mainpath. For any other currentpage, afile
        ' is never assigned.
        If currentpage = 1 Then afile = mainpath & "\page1.dat"

        If currentpage = 2 Then afile = mainpath & "\page2.dat"

        If currentpage = 3 Then afile = mainpath & "\page3.dat"

        If currentpage = 4 Then afile = mainpath & "\page4.dat"

        If currentpage = 5 Then afile = mainpath & "\page5.dat"

        If currentpage = 6 Then afile = mainpath & "\page6.dat"

        If currentpage = 7 Then afile = mainpath & "\page7.dat"

        If currentpage = 8 Then afile = mainpath & "\page8.dat"

        If currentpage = 9 Then afile = mainpath & "\page9.dat"

        If currentpage = 10 Then afile = mainpath & "\page10.dat"

        If currentpage = 11 Then afile = mainpath & "\page11.dat"

        If currentpage = 12 Then afile = mainpath & "\page12.dat"

        If currentpage = 13 Then afile = mainpath & "\page13.dat"

        If currentpage = 14 Then afile = mainpath & "\page14.dat"

        If currentpage = 15 Then afile = mainpath & "\page15.dat"

        If currentpage = 16 Then afile = mainpath & "\page16.dat"

        If currentpage = 17 Then afile = mainpath & "\page17.dat"

        If currentpage = 18 Then afile = mainpath & "\page18.dat"


        Dim pagestart As Integer

        ' Each page owns 72 consecutive entries in icons, so pagestart equals (currentpage - 1) *
        ' 72. For example, page 3 starts at 144, and editwhichbutton 5 then gives currentitem 149.
        If currentpage = 1 Then pagestart = 0
        If currentpage = 2 Then pagestart = 72
        If currentpage = 3 Then pagestart = 144
        If currentpage = 4 Then pagestart = 216
        If currentpage = 5 Then pagestart = 288
        If currentpage = 6 Then pagestart = 360
        If currentpage = 7 Then pagestart = 432
        If currentpage = 8 Then pagestart = 504
        If currentpage = 9 Then pagestart = 576
        If currentpage = 10 Then pagestart = 648
        If currentpage = 11 Then pagestart = 720
        If currentpage = 12 Then pagestart = 792
        If currentpage = 13 Then pagestart = 864
        If currentpage = 14 Then pagestart = 936
        If currentpage = 15 Then pagestart = 1008
        If currentpage = 16 Then pagestart = 1080
        If currentpage = 17 Then pagestart = 1152
        If currentpage = 18 Then pagestart = 1224

        currentitem = editwhichbutton + (pagestart)


        ' The icon code is stored as text, not as a number.
        icons(currentitem) = "13"

        ' Writes the whole icons array to icons.dat in binary mode, so the entries for every page
        ' are saved together. The file number 1 is the one that SaveFailed closes.
        FileOpen(1, mainpath & "\icons.dat", OpenMode.Binary)
        FilePut(1, icons)
        FileClose(1)


        ' The section name is the button number as text and the key is "icon" in the page file
        ' chosen above. This goes through the Win32 private profile (INI) API.
        WritePrivateProfileString(Format(editwhichbutton, "#"), "icon", "13", afile)


        ' Redraws so the new icon appears straight away, once both files have been written.
        drawmenu()


        ' Exit Sub keeps the success path from running into the error block below.
        Exit Sub
SaveFailed:
        ' Releases file number 1 if the failure happened after FileOpen, so the next FileOpen(1,
        ' ...) does not find it still in use.
        FileClose(1)
        MsgBox("The icon could not be saved: " & Err.Description)
    End Sub

End Class
