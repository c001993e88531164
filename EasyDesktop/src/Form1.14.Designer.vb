Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ButtonItem97 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem64 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem63 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem62 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem28 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem27 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents button19 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ControlContainerItem1 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents ButtonItem113 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem112 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ButtonItem114 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem115 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem117 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem119 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem120 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents ButtonItem116 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem118 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem122 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents small1 As System.Windows.Forms.PictureBox
    Friend WithEvents small4 As System.Windows.Forms.PictureBox
    Friend WithEvents small8 As System.Windows.Forms.PictureBox
    Friend WithEvents small3 As System.Windows.Forms.PictureBox
    Friend WithEvents small2 As System.Windows.Forms.PictureBox
    Friend WithEvents small9 As System.Windows.Forms.PictureBox
    Friend WithEvents small5 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GLobeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem

End Class
