Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents BarButtonItem91 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem92 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem93 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem94 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem95 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem96 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem97 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem98 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem99 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem100 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem101 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem102 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem103 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem104 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem105 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BarButtonItem107 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents BarButtonItem106 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ButtonItem130 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem140 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem141 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem142 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem143 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem144 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem145 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem146 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem147 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem148 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem149 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem150 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem151 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem152 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem153 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem154 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem155 As DevComponents.DotNetBar.ButtonItem

End Class
