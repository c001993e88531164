Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents small13 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem127 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem128 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem129 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents HideButtonItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonMenu10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu14 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu15 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonMenu18 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage14 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage15 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage16 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage17 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonPage18 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem131 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem133 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem132 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem135 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem136 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem137 As DevComponents.DotNetBar.ButtonItem
End Class
