<Collection("program")>
Public Class Win32Tests

    <Fact>
    Public Sub NextPageButtonAndMouseWheelChangePage()
        Dim f = StartProgram("settings.dat", StartTests.Settings(), "page1.dat", StartTests.Page1())
        Dim wheel = Sub(delta As Integer) OnUi(Sub() GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New MouseEventArgs(MouseButtons.None, 0, 10, 10, delta)}))
        OnUi(Sub() f.ButtonItem115.RaiseClick())
        Assert.Equal("Tools - EasyDesktop 10", OnUi(Function() f.Text))
        ExpectDialog1("secret")
        wheel(-120)
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))
        wheel(120)
        Assert.Equal("Tools - EasyDesktop 10", OnUi(Function() f.Text))
    End Sub

    <Fact>
    Public Sub FilePropertiesShowsTheTargetFileFacts()
        Dim target = IO.Path.Combine(IO.Path.GetTempPath(), "ed-props-target.txt")
        IO.File.WriteAllText(target, "12345")
        Dim f = StartProgram("page1.dat", Tile(1, "title", "Target", "commandline", target))
        Dim facts = OnUi(Function()
                             Global.EasyDesktop.Module1.editwhichbutton = 1
                             f.FilePropertiesToolStripMenuItem.PerformClick()
                             Dim shown = Application.OpenForms(Global.NativeStandIns.Shell32StandIns.PropertiesFormName)
                             Dim text = shown.Controls.Find("Facts", True)(0).Text
                             shown.Close()
                             Return text
                         End Function)
        Assert.Contains(target, facts)
        Assert.Contains("5 bytes", facts)
        Assert.Contains(IO.File.GetLastWriteTime(target).ToString(), facts)
    End Sub

    <Fact>
    Public Sub FontSamplesScreenMetrics()
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width, Global.FontSamples.Module1.GetSystemMetrics(0))
        Assert.Equal(Screen.PrimaryScreen.Bounds.Height, Global.FontSamples.Module1.GetSystemMetrics(1))
        Assert.Equal(0, Global.FontSamples.Module1.GetSystemMetrics(12345))
    End Sub
End Class
