''' <summary>
''' Checks the Panel menu and kiosk mode by clicking items on the UI thread while PowerTests.Started
''' catches what each one hands to the shell. The sorted command lines it logs are compared with the
''' expected ones. Kiosk checks expect an empty result after Started's one-second wait.
''' </summary>
<Collection("program")>
Public Class PanelTests

    <Fact>
    Public Sub PanelItemsHandTheirPageOrToolToTheShell()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        ' Clicked in the Panel menu as a user does; System (ButtonItem130) also opens its own submenu.
        Dim lines = PowerTests.Started({"control.exe", "ms-settings:", "ms-settings:display", "compmgmt.msc", "explorer.exe", "regedit.exe"}, 6,
            Sub() OnUi(Sub()
                           ' Six clicks give six lines. control.exe appears twice, once with
                           ' ncpa.cpl, and explorer.exe carries its shell argument, while the
                           ' regedit.exe script logs nothing.
                           For Each item In {f.ButtonItem25, f.ButtonItem49, f.ButtonItem128, f.ButtonItem130, f.ButtonItem177, f.ButtonItem99}
                               item.View.PerformClick()
                           Next
                       End Sub))
        Assert.Equal(PowerTests.Sorted("control.exe", "control.exe ncpa.cpl", "ms-settings:", "ms-settings:display", "compmgmt.msc",
                                       "explorer.exe shell:::{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}"), lines)
    End Sub

    <Fact>
    Public Sub EmptyRecycleBinStartsOnlyWhenConfirmed()
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf)
        Dim asked As New List(Of String)
        Dim lines = PowerTests.Started({"powershell.exe"}, 1,
            Sub()
                ' The No answer must start nothing, so only the Yes click logs the single
                ' PowerShell line; both boxes are recorded in asked.
                ExpectMessage(DialogResult.No, asked)
                OnUi(Sub() f.ButtonItem61.RaiseClick())
                ExpectMessage(DialogResult.Yes, asked)
                OnUi(Sub() f.ButtonItem61.RaiseClick())
            End Sub)
        Assert.Equal(2, asked.Count)
        Assert.Equal({"powershell.exe -NoProfile -WindowStyle Hidden -Command Clear-RecycleBin -Force"}, lines)
    End Sub

    <Fact>
    Public Sub KioskModeBarsSystemItemsAndHidesWindowsSearch()
        ' Starting with locked and kioskmode set must turn on Module1.kiosk.
        Dim f = StartProgram("settings.dat", "[main]" & vbCrLf & "locked=yes" & vbCrLf & "kioskmode=yes" & vbCrLf)
        Assert.Equal(1, OnUi(Function() Global.EasyDesktop.Module1.kiosk))
        Dim help = "https://www.vendor.example"
        Assert.Empty(PowerTests.Started({"compmgmt.msc", "shutdown.exe", "search-ms:", "mailto:", help}, 0,
            Sub() OnUi(Sub()
                           For Each item In {f.ButtonItem177, f.ButtonItem21, f.ButtonItem36, f.ButtonItem16, f.ButtonItem117, f.ButtonItem29}
                               item.RaiseClick()
                           Next
                       End Sub)))
        ' Opening ButtonItem3's popup hides ButtonItem36 while kiosk is on, and shows it again
        ' once kiosk is cleared.
        OnUi(Sub() f.ButtonItem3.RaisePopupOpen())
        Assert.False(OnUi(Function() f.ButtonItem36.Visible))
        OnUi(Sub() Global.EasyDesktop.Module1.kiosk = 0)
        OnUi(Sub() f.ButtonItem3.RaisePopupOpen())
        Assert.True(OnUi(Function() f.ButtonItem36.Visible))
        ' Help and Check for Update open the program's address.
        Assert.Equal({help, help}, PowerTests.Started({help}, 2, Sub() OnUi(Sub()
                                                                            f.ButtonItem117.RaiseClick()
                                                                            f.ButtonItem29.RaiseClick()
                                                                        End Sub)))
    End Sub
End Class
