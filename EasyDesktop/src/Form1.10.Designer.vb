Imports System.DirectoryServices
Imports System.IO.Packaging
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Keyboard
Imports System.Drawing.Imaging
Imports System.Web
Imports System.Security
Imports System.Security.AccessControl


Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents button63 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button45 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button27 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button9 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button62 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button44 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button8 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button61 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button43 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button25 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button60 As DevComponents.DotNetBar.PanelEx
End Class
