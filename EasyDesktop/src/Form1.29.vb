' Adds three DotNetBar panel fields to the DevExpress form; WithEvents lets Handles clauses
' anywhere in the partial class bind to their events.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Ribbon
Imports System.Windows.Forms
Imports System.Threading.Thread
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar 'menu contextual

Partial Public Class Form1

    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Despite the button names, these are PanelEx panels.
    ''' </summary>
    Friend WithEvents button6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button4 As DevComponents.DotNetBar.PanelEx
End Class
