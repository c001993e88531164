Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents MyPanel1 As MyPanel
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents button72 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button54 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button36 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button18 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button71 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button53 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button35 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button17 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button70 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button52 As DevComponents.DotNetBar.PanelEx
End Class
