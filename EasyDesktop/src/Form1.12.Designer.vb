Partial Class Form1
	Inherits DevExpress.XtraEditors.XtraForm

	Friend WithEvents ButtonItem35 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem38 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem36 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
	Friend WithEvents ButtonItem37 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem40 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem41 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem42 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem43 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem44 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem45 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem46 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem47 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem48 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem49 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem51 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem52 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem53 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem55 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem56 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem57 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem58 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem59 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem60 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem61 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem65 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem66 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem67 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem68 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem69 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem70 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem71 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem72 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem73 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem74 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem75 As DevComponents.DotNetBar.ButtonItem
	Friend WithEvents ButtonItem76 As DevComponents.DotNetBar.ButtonItem
End Class
