Option Strict Off

''' <summary>
''' The Preferences window: a PropertyGrid over SimpleProperties. Every property is kept in
''' settings.dat [main] under its own name ("yes"/"no" for Booleans, the label text for drop-downs),
''' except macrodelays, kept under "macrodelay", the key launch reads. OK stores them and applies them.
''' </summary>
Public Class Preferences
    Inherits System.Windows.Forms.Form

    Friend WithEvents PropertyGrid1 As New System.Windows.Forms.PropertyGrid With {.Dock = System.Windows.Forms.DockStyle.Fill}
    Friend WithEvents OK_Button As New System.Windows.Forms.Button With {.Text = "OK", .DialogResult = System.Windows.Forms.DialogResult.OK}
    Friend WithEvents Cancel_Button As New System.Windows.Forms.Button With {.Text = "Cancel", .DialogResult = System.Windows.Forms.DialogResult.Cancel}
    Private props As New SimpleProperties

    Public Sub New()
        Me.Text = "Preferences"
        Me.ClientSize = New System.Drawing.Size(500, 560)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Dim buttons As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Bottom, .AutoSize = True, .FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft}
        buttons.Controls.AddRange({Cancel_Button, OK_Button})
        Me.Controls.Add(PropertyGrid1)
        Me.Controls.Add(buttons)
        Me.AcceptButton = OK_Button
        Me.CancelButton = Cancel_Button
    End Sub

    Private Function keyof(ByVal name As String) As String
        Return If(name = "macrodelays", "macrodelay", name)
    End Function

    Private Sub Preferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The defaults the program reads when a key is missing.
        Dim defaults As New Dictionary(Of String, String) From {{"enablespecialchar", "yes"}, {"morning", "Good morning"},
            {"afternoon", "Good afternoon"}, {"evening", "Good evening"}, {"kioskmessage", "This message can be customized in preferences window."}}
        For Each p In GetType(SimpleProperties).GetProperties()
            Dim stored As String = Form1.readsetting(keyof(p.Name), If(defaults.ContainsKey(p.Name), defaults(p.Name), If(p.PropertyType Is GetType(Boolean), "no", "")))
            ' A drop-down's getter fills its list only while no value is set.
            p.GetValue(props)
            If p.PropertyType Is GetType(Boolean) Then
                p.SetValue(props, stored = "yes")
            ElseIf stored <> "" Then
                p.SetValue(props, stored)
            End If
        Next
        PropertyGrid1.SelectedObject = props
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        On Error Resume Next
        For Each p In GetType(SimpleProperties).GetProperties()
            Dim value As Object = p.GetValue(props)
            If p.PropertyType Is GetType(Boolean) Then value = If(value, "yes", "no")
            WritePrivateProfileString("main", keyof(p.Name), CStr(value), mainpath & "\settings.dat")
        Next
        ' Load at Windows startup: the program's shortcut in the user's Startup folder.
        Dim startupfolder As String = CreateObject("WScript.Shell").SpecialFolders("Startup")
        If props.loadatstart Then
            CreateShortcut(startupfolder & "\EasyDesktop.lnk", Application.ExecutablePath, mainpath2, "", "EasyDesktop")
        Else
            IO.File.Delete(startupfolder & "\EasyDesktop.lnk")
        End If
        Form1.applysettings()
    End Sub

End Class
