''' <summary>
''' A sample line in each installed font, one under the other, in a window sized to the screen.
''' </summary>
Public Class Form1
    Inherits Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Text = "Font Samples"
        ' SM_CXSCREEN (0) and SM_CYSCREEN (1): half the screen's width, three quarters of its height.
        Size = New Size(GetSystemMetrics(0) / 2, GetSystemMetrics(1) * 3 / 4)
        CenterToScreen()
        Dim samples As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
        Controls.Add(samples)
        For Each family As FontFamily In FontFamily.Families
            Dim sample As New Label With {.AutoSize = True, .Text = family.Name & ":  The quick brown fox jumps over the lazy dog. 0123456789"}
            ' A family without a regular style keeps the window's font.
            sample.Font = New Font(family, 16)
            samples.Controls.Add(sample)
        Next
    End Sub
End Class
