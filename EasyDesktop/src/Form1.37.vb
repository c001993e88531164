Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ' The Panel menu: each item hands the control panel applet, settings page or tool its text names
    ' to the shell through runsystem (Form1.36.vb), which starts nothing while kiosk is 1. A category
    ' item opens its category's settings page.

    'Classic Control Panel
    Private Sub ButtonItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem25.Click
        ' With no argument, control.exe opens the Control Panel's main window; the later
        ' control.exe items pass a .cpl file or a /name canonical name to open one applet
        ' directly.
        runsystem("control.exe", "")
    End Sub

    'Windows Settings
    Private Sub ButtonItem128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem128.Click
        ' An ms-settings: URI is not a program, so it opens only because runsystem sets
        ' UseShellExecute, which hands the URI to its registered handler; with nothing after the
        ' colon the Settings home page opens.
        runsystem("ms-settings:", "")
    End Sub

    'System, and its Display
    Private Sub ButtonItem130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem130.Click, ButtonItem42.Click
        ' Two items share this handler through its Handles clause, so the System category and its
        ' Display entry always open the same page.
        runsystem("ms-settings:display", "")
    End Sub

    'Sound
    Private Sub ButtonItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem53.Click
        runsystem("ms-settings:sound", "")
    End Sub

    'Notifications & Actions
    Private Sub ButtonItem140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem140.Click
        runsystem("ms-settings:notifications", "")
    End Sub

    'Power & Sleep
    Private Sub ButtonItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem51.Click
        runsystem("ms-settings:powersleep", "")
    End Sub

    'Storage
    Private Sub ButtonItem141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem141.Click
        ' The ms-settings page name is not the menu text: Storage asks for storagesense, and the
        ' Time & Language item further down asks for dateandtime.
        runsystem("ms-settings:storagesense", "")
    End Sub

    'About
    Private Sub ButtonItem163_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem163.Click
        runsystem("ms-settings:about", "")
    End Sub

    'Volume Control
    Private Sub ButtonItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem57.Click
        ' No folder is given, so the shell finds sndvol.exe on the system search path; the same
        ' holds for the other bare program names below.
        runsystem("sndvol.exe", "")
    End Sub

    'Recycle Bin Properties
    Private Sub ButtonItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem60.Click
        ' Errors from ShowProps are swallowed here, since this handler does not go through
        ' runsystem and its error handling.
        On Error Resume Next
        ' This check is the only kiosk gate for the properties sheet: ShowProps is called
        ' directly, so runsystem's own kiosk test never runs.
        If kiosk = 1 Then Exit Sub
        ' Properties are the shell's "properties" verb, through ShowProps; the Recycle Bin is known
        ' to the shell by its class id.
        ShowProps("::{645FF040-5081-101B-9F08-00AA002F954E}", Me.Handle)
    End Sub

    'Power Options
    Private Sub ButtonItem173_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem173.Click
        ' The .cpl name goes as the argument, not the file name, because control.exe is the
        ' program that loads the applet.
        runsystem("control.exe", "powercfg.cpl")
    End Sub

    'Personalization
    Private Sub ButtonItem142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem142.Click
        runsystem("ms-settings:personalization", "")
    End Sub

    'Background
    Private Sub ButtonItem143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem143.Click
        runsystem("ms-settings:personalization-background", "")
    End Sub

    'Colors
    Private Sub ButtonItem145_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem145.Click
        runsystem("ms-settings:personalization-colors", "")
    End Sub

    'Lock Screen
    Private Sub ButtonItem166_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem166.Click
        runsystem("ms-settings:lockscreen", "")
    End Sub

    'Themes
    Private Sub ButtonItem144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem144.Click
        runsystem("ms-settings:themes", "")
    End Sub

    'Fonts
    Private Sub ButtonItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem44.Click
        runsystem("ms-settings:fonts", "")
    End Sub

    'Screen Saver
    Private Sub ButtonItem172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem172.Click
        ' The text after the two commas picks a page inside desk.cpl, so this opens the screen
        ' saver settings rather than the applet's first page.
        runsystem("control.exe", "desk.cpl,,@screensaver")
    End Sub

    'Network & Internet
    Private Sub ButtonItem146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem146.Click
        runsystem("ms-settings:network", "")
    End Sub

    'Status
    Private Sub ButtonItem167_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem167.Click
        runsystem("ms-settings:network-status", "")
    End Sub

    'Wi-Fi
    Private Sub ButtonItem147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem147.Click
        runsystem("ms-settings:network-wifi", "")
    End Sub

    'Ethernet
    Private Sub ButtonItem148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem148.Click
        runsystem("ms-settings:network-ethernet", "")
    End Sub

    'Network Connections
    Private Sub ButtonItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem49.Click
        runsystem("control.exe", "ncpa.cpl")
    End Sub

    'Internet Options
    Private Sub ButtonItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem45.Click
        runsystem("control.exe", "inetcpl.cpl")
    End Sub

    'Network & Sharing
    Private Sub ButtonItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem48.Click
        ' With /name, control.exe opens an item by its canonical name instead of by its .cpl file.
        runsystem("control.exe", "/name Microsoft.NetworkAndSharingCenter")
    End Sub

    'Update & Security, and its Windows Update
    Private Sub ButtonItem149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem149.Click, ButtonItem59.Click
        ' Both the category item and its Windows Update entry run this handler, so they cannot be
        ' pointed at different pages without splitting it.
        runsystem("ms-settings:windowsupdate", "")
    End Sub

    'Windows Security
    Private Sub ButtonItem150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem150.Click
        runsystem("ms-settings:windowsdefender", "")
    End Sub

    'Backup
    Private Sub ButtonItem151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem151.Click
        runsystem("ms-settings:backup", "")
    End Sub

    'Recovery
    Private Sub ButtonItem152_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem152.Click
        runsystem("ms-settings:recovery", "")
    End Sub

    'System Restore
    Private Sub ButtonItem124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem124.Click
        runsystem("rstrui.exe", "")
    End Sub

    'Security & Maintenance
    Private Sub ButtonItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem52.Click
        runsystem("control.exe", "/name Microsoft.ActionCenter")
    End Sub

    'Windows Firewall
    Private Sub ButtonItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem58.Click
        runsystem("control.exe", "firewall.cpl")
    End Sub

    'Apps, and its Apps & Features
    Private Sub ButtonItem153_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem153.Click, ButtonItem154.Click
        ' Shared by two items, as with System and Display above.
        runsystem("ms-settings:appsfeatures", "")
    End Sub

    'Default Apps
    Private Sub ButtonItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem41.Click
        runsystem("ms-settings:defaultapps", "")
    End Sub

    'Startup
    Private Sub ButtonItem155_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem155.Click
        runsystem("ms-settings:startupapps", "")
    End Sub

    'Programs & Features
    Private Sub ButtonItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem37.Click
        runsystem("control.exe", "appwiz.cpl")
    End Sub

    'Accounts, and its Your Info
    Private Sub ButtonItem156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem156.Click, ButtonItem164.Click
        ' Shared by two items, as with System and Display above.
        runsystem("ms-settings:yourinfo", "")
    End Sub

    'Sign-in Options
    Private Sub ButtonItem157_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem157.Click
        runsystem("ms-settings:signinoptions", "")
    End Sub

    'Family & Other Users
    Private Sub ButtonItem158_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem158.Click
        runsystem("ms-settings:otherusers", "")
    End Sub

    'User Accounts
    Private Sub ButtonItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem56.Click
        runsystem("control.exe", "/name Microsoft.UserAccounts")
    End Sub

    'Devices
    Private Sub ButtonItem160_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem160.Click
        runsystem("ms-settings:connecteddevices", "")
    End Sub

    'Bluetooth & Other Devices
    Private Sub ButtonItem162_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem162.Click
        runsystem("ms-settings:bluetooth", "")
    End Sub

    'Printers & Scanners
    Private Sub ButtonItem161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem161.Click
        runsystem("ms-settings:printers", "")
    End Sub

    'Mouse / Touchpad
    Private Sub ButtonItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem46.Click
        runsystem("ms-settings:mousetouchpad", "")
    End Sub

    'Typing
    Private Sub ButtonItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem47.Click
        runsystem("ms-settings:typing", "")
    End Sub

    'Devices & Printers
    Private Sub ButtonItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem26.Click
        runsystem("control.exe", "/name Microsoft.DevicesAndPrinters")
    End Sub

    'Time & Language
    Private Sub ButtonItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem40.Click
        runsystem("ms-settings:dateandtime", "")
    End Sub

    'Privacy
    Private Sub ButtonItem159_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem159.Click
        runsystem("ms-settings:privacy", "")
    End Sub

    'Task Manager
    Private Sub ButtonItem165_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem165.Click
        runsystem("taskmgr.exe", "")
    End Sub

    'File Explorer Options
    Private Sub ButtonItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem43.Click
        runsystem("control.exe", "/name Microsoft.FolderOptions")
    End Sub

    'Run
    Private Sub ButtonItem99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem99.Click
        ' explorer.exe receives the shell::: class id as its argument and opens that shell item;
        ' runsystem still applies its kiosk check first.
        runsystem("explorer.exe", "shell:::{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}")
    End Sub

    'Registry Editor
    Private Sub ButtonItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem32.Click
        ' If Windows asks for elevation and the prompt is declined, Process.Start raises an error
        ' that runsystem's On Error Resume Next discards, so the click does nothing.
        runsystem("regedit.exe", "")
    End Sub

    'Computer Management
    Private Sub ButtonItem177_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem177.Click
        ' A .msc file is a console document, not a program; shell execution opens it with the
        ' program registered for .msc, which is why these three items work through runsystem.
        runsystem("compmgmt.msc", "")
    End Sub

    'Device Manager
    Private Sub ButtonItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem50.Click
        runsystem("devmgmt.msc", "")
    End Sub

    'Task Scheduler
    Private Sub ButtonItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem55.Click
        runsystem("taskschd.msc", "")
    End Sub

    'Empty Recycle Bin
    Private Sub ButtonItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem61.Click
        On Error Resume Next
        ' Kiosk mode exits before the question is asked; relying on runsystem's own check alone
        ' would still show the confirmation and then do nothing.
        If kiosk = 1 Then Exit Sub
        ' With a YesNo box, only No stops here; Yes falls through to the PowerShell command.
        If MsgBox("Permanently delete all items in the Recycle Bin?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "EasyDesktop") = MsgBoxResult.No Then Exit Sub
        ' -Force skips Clear-RecycleBin's own confirmation, since the message box above has
        ' already asked, and -WindowStyle Hidden keeps the console out of sight. runsystem does
        ' not wait for the process, so the handler returns before the bin is emptied, and a
        ' failure inside PowerShell is not seen here.
        runsystem("powershell.exe", "-NoProfile -WindowStyle Hidden -Command Clear-RecycleBin -Force")
    End Sub

End Class
