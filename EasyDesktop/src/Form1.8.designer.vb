Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents button34 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button16 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button69 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button51 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button33 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button15 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button68 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button50 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button32 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button14 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button67 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button49 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button31 As DevComponents.DotNetBar.PanelEx
End Class
