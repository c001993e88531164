Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents button13 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button66 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button48 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button30 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button12 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button65 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button47 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button29 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button11 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button64 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button46 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button28 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button10 As DevComponents.DotNetBar.PanelEx
End Class
