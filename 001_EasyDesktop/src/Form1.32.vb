Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Whether a tile is being edited through the tile menu.
    ''' </summary>
    Private editing As Boolean

    ''' <summary>
    ''' Gives tile n its pressed look: its colours a shade darker.
    ''' </summary>
    Friend Sub buttondown(ByVal n As Integer)
        On Error Resume Next
        drawtile(n)
        Dim tile As PanelEx = MyPanel1.Controls("button" & n)
        tile.Style.BackColor1.Color = ChangeColorShades(tile.Style.BackColor1.Resolve(), -0.25, True, True, True)
        tile.Style.BackColor2.Color = tile.Style.BackColor1.Color
    End Sub

    ''' <summary>
    ''' Gives tile n back its normal look.
    ''' </summary>
    Friend Sub buttonup(ByVal n As Integer)
        drawtile(n)
    End Sub

    Friend Sub dofiledrop()
    End Sub

End Class
