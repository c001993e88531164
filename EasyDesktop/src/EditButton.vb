Option Strict Off
Imports System.ComponentModel

''' <summary>
''' How a tile's program starts: the runstyle values of the page files.
''' </summary>
Public Enum RunStyle
    normal
    min
    full
End Enum

''' <summary>
''' The fields of one tile, shown by the Edit Button window's property grid.
''' </summary>
Public Class ButtonProperties
    <DisplayName("Title"), Category("Button")> Public Property title As String
    <DisplayName("Description"), Category("Button")> Public Property description As String
    <DisplayName("Center title"), Category("Button")> Public Property center As Boolean
    <DisplayName("Command line"), Category("Launch")> Public Property commandline As String
    <DisplayName("Switches"), Category("Launch")> Public Property switches As String
    <DisplayName("Start in folder"), Category("Launch")> Public Property defaultdir As String
    <DisplayName("Run"), Category("Launch")> Public Property runstyle As RunStyle
    <DisplayName("Run as administrator"), Category("Launch")> Public Property admin As Boolean
    <DisplayName("Launch at startup"), Category("Launch")> Public Property launchatstartup As Boolean
    <DisplayName("Macro"), Category("Launch")> Public Property macro As String
    <DisplayName("Password"), Category("Security"), PasswordPropertyText(True)> Public Property password As String
    <DisplayName("Prompt before launching"), Category("Security")> Public Property prompt As String
End Class

''' <summary>
''' The Edit Button window: a property grid over a tile's fields, with OK and Cancel.
''' </summary>
Public Class EditButton
    Inherits Form

    Friend PropertyGrid1 As New PropertyGrid With {.Dock = DockStyle.Fill}
    Friend OK_Button As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend Cancel_Button As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal properties As ButtonProperties)
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .AutoSize = True}
        buttons.Controls.AddRange({Cancel_Button, OK_Button})
        Controls.Add(PropertyGrid1)
        Controls.Add(buttons)
        PropertyGrid1.SelectedObject = properties
        Text = "Edit Button"
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(460, 420)
        MinimizeBox = False
        MaximizeBox = False
        ShowInTaskbar = False
    End Sub
End Class
