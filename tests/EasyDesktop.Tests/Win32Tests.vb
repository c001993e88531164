''' <summary>
''' Checks that the next-page button and the mouse wheel change pages, using the form's title.
''' </summary>
<Collection("program")>
Public Class Win32Tests

    <Fact>
    Public Sub NextPageButtonAndMouseWheelChangePage()
        Dim f = StartProgram("settings.dat", StartTests.Settings(), "page1.dat", StartTests.Page1())
        ' Invokes Control's protected OnMouseWheel with the given delta; 120 is one notch.
        Dim wheel = Sub(delta As Integer) OnUi(Sub() GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New MouseEventArgs(MouseButtons.None, 0, 10, 10, delta)}))
        OnUi(Sub() f.ButtonItem115.RaiseClick())
        Assert.Equal("Tools - EasyDesktop 10", OnUi(Function() f.Text))
        ExpectDialog1("secret")
        ' A notch down moves from Tools to page 3, and a notch up moves back.
        wheel(-120)
        Assert.Equal("Menu Page 3 - EasyDesktop 10", OnUi(Function() f.Text))
        wheel(120)
        Assert.Equal("Tools - EasyDesktop 10", OnUi(Function() f.Text))
    End Sub
End Class
