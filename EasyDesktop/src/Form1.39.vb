Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The palette buttons 68 to 105 work as BarButtonItem1 to 67 do: the clicked button's caption
    ''' is stored in thischar, then showcharpopup runs.
    ''' </summary>
    Private Sub BarButtonItem68_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem68.ItemClick, BarButtonItem69.ItemClick, BarButtonItem70.ItemClick, BarButtonItem71.ItemClick, BarButtonItem72.ItemClick, BarButtonItem73.ItemClick, BarButtonItem74.ItemClick, BarButtonItem75.ItemClick, BarButtonItem76.ItemClick, BarButtonItem77.ItemClick, BarButtonItem78.ItemClick, BarButtonItem79.ItemClick, BarButtonItem80.ItemClick, BarButtonItem81.ItemClick, BarButtonItem82.ItemClick, BarButtonItem83.ItemClick, BarButtonItem84.ItemClick, BarButtonItem85.ItemClick, BarButtonItem86.ItemClick, BarButtonItem87.ItemClick, BarButtonItem88.ItemClick, BarButtonItem89.ItemClick, BarButtonItem90.ItemClick, BarButtonItem91.ItemClick, BarButtonItem92.ItemClick, BarButtonItem93.ItemClick, BarButtonItem94.ItemClick, BarButtonItem95.ItemClick, BarButtonItem96.ItemClick, BarButtonItem97.ItemClick, BarButtonItem98.ItemClick, BarButtonItem99.ItemClick, BarButtonItem100.ItemClick, BarButtonItem101.ItemClick, BarButtonItem102.ItemClick, BarButtonItem103.ItemClick, BarButtonItem104.ItemClick, BarButtonItem105.ItemClick
        On Error GoTo Err_
        thischar = e.Item.Caption
        showcharpopup()
Exit_Err_:
        Exit Sub
Err_:
    End Sub

    ''' <summary>
    ''' Font Samples: starts the FontSamples part, which the build puts beside EasyDesktop.exe.
    ''' Path.Combine, not a "\" join: under Mono the started program takes the path as its own
    ''' location, and with a "\" in it would not find Stubs.dll beside it.
    ''' </summary>
    Private Sub BarButtonItem107_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem107.ItemClick
        On Error Resume Next
        Process.Start(System.IO.Path.Combine(mainpath2, "FontSamples.exe"))
    End Sub

    ''' <summary>
    ''' Keeps the status bar greeting in step with the time of day (morning, afternoon, evening),
    ''' which otherwise changes only when a page is shown or the pointer moves over the tiles.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        greeting()
    End Sub
End Class
