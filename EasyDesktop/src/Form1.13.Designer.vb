Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ButtonItem77 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem78 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem79 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem80 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem81 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem82 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem83 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem84 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem85 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem86 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem87 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem88 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem89 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem90 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem91 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem92 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem93 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem94 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem95 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem96 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonItem100 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonItem101 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem102 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem103 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem104 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem105 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem106 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem107 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem108 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem109 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents button26 As DevComponents.DotNetBar.PanelEx
End Class
