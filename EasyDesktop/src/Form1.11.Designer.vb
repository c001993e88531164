Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents button21 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button56 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button38 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button20 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button55 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button37 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents button1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditButtonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TextColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
End Class
