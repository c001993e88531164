''' <summary>
''' The About box: the program's name and version, closed with OK.
''' </summary>
Public Class about
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As New System.Windows.Forms.Label With {.Location = New System.Drawing.Point(12, 12), .Size = New System.Drawing.Size(260, 40), .Text = "EasyDesktop 10"}
    ''' <summary>
    ''' With a DialogResult of OK, a click closes the box and returns OK to ShowDialog without any
    ''' Click handler. At the default button width of 75, the button ends at x 272, inside the
    ''' 284-pixel client width.
    ''' </summary>
    Friend WithEvents OK_Button As New System.Windows.Forms.Button With {.Location = New System.Drawing.Point(197, 60), .Text = "OK", .DialogResult = System.Windows.Forms.DialogResult.OK}

    Public Sub New()
        Me.Text = "About EasyDesktop"
        Me.ClientSize = New System.Drawing.Size(284, 95)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Controls.Add(Label1)
        Me.Controls.Add(OK_Button)
        ' Pressing Enter clicks OK, so it closes the box the same way.
        Me.AcceptButton = OK_Button
    End Sub

End Class
