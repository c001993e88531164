''' <summary>
''' The tile grid: 4 columns of 18 rows of PanelEx tiles.
''' </summary>
Public Class MyPanel
    Inherits System.Windows.Forms.TableLayoutPanel
End Class
