Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Telerik.WinControls.UI
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ButtonItem39 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem177 As DevComponents.DotNetBar.ButtonItem
End Class
