Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem35 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem39 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem118 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem38 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem23 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem24 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem36 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem25 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem128 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem130 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem42 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem53 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem140 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem51 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem141 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem163 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem57 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem60 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem173 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem142 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem143 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem145 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem166 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem144 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem44 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem172 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem146 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem167 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem147 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem148 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem49 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem45 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem48 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem149 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem59 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem150 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem151 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem152 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem124 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem52 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem58 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem153 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem154 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem41 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem155 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem37 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem156 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem164 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem157 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem158 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem56 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem160 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem162 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem161 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem46 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem47 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem26 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem40 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem159 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem165 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem43 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem99 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem32 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem177 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem50 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem55 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem61 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem121 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem97 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem64 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem127 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem168 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem71 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem72 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem73 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem74 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem75 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem76 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem77 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem78 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem79 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem80 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem81 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem82 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem83 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem84 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem85 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem86 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem87 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem88 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem89 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem90 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem91 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem92 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem93 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem94 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem95 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem96 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem129 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem70 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem63 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem28 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem62 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem66 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem27 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem169 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem67 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem69 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem65 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem68 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem170 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem171 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem125 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem126 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem123 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart1 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart2 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart3 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart4 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart5 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart6 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart7 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart8 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart9 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart10 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart11 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer12 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart12 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ItemContainer13 = New DevComponents.DotNetBar.ItemContainer()
        Me.MicroChart13 = New DevComponents.DotNetBar.MicroChartItem()
        Me.ButtonItem98 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem119 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem116 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem120 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem137 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem131 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem175 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem133 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem132 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem176 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem136 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem135 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem100 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem122 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem29 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem117 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem113 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem112 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem31 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem101 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem102 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem103 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem104 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem105 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem106 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem107 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem108 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem109 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonMenu18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem134 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem34 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem33 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem139 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem138 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem110 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem174 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem111 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem114 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage11 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage12 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonPage18 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem115 = New DevComponents.DotNetBar.ButtonItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TextColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetToDefaultColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideButtonItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.FolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GLobeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlphabetizeMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearDeleteButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.FilePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.small1 = New System.Windows.Forms.PictureBox()
        Me.small2 = New System.Windows.Forms.PictureBox()
        Me.small3 = New System.Windows.Forms.PictureBox()
        Me.small8 = New System.Windows.Forms.PictureBox()
        Me.small4 = New System.Windows.Forms.PictureBox()
        Me.small5 = New System.Windows.Forms.PictureBox()
        Me.small9 = New System.Windows.Forms.PictureBox()
        Me.small6 = New System.Windows.Forms.PictureBox()
        Me.small7 = New System.Windows.Forms.PictureBox()
        Me.small10 = New System.Windows.Forms.PictureBox()
        Me.small11 = New System.Windows.Forms.PictureBox()
        Me.small12 = New System.Windows.Forms.PictureBox()
        Me.small13 = New System.Windows.Forms.PictureBox()
        Me.small14 = New System.Windows.Forms.PictureBox()
        Me.small15 = New System.Windows.Forms.PictureBox()
        Me.small16 = New System.Windows.Forms.PictureBox()
        Me.small17 = New System.Windows.Forms.PictureBox()
        Me.small18 = New System.Windows.Forms.PictureBox()
        Me.small19 = New System.Windows.Forms.PictureBox()
        Me.small20 = New System.Windows.Forms.PictureBox()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.MyPanel1 = New EasyDesktop.MyPanel()
        Me.button72 = New DevComponents.DotNetBar.PanelEx()
        Me.button54 = New DevComponents.DotNetBar.PanelEx()
        Me.button36 = New DevComponents.DotNetBar.PanelEx()
        Me.button18 = New DevComponents.DotNetBar.PanelEx()
        Me.button71 = New DevComponents.DotNetBar.PanelEx()
        Me.button53 = New DevComponents.DotNetBar.PanelEx()
        Me.button35 = New DevComponents.DotNetBar.PanelEx()
        Me.button17 = New DevComponents.DotNetBar.PanelEx()
        Me.button70 = New DevComponents.DotNetBar.PanelEx()
        Me.button52 = New DevComponents.DotNetBar.PanelEx()
        Me.button34 = New DevComponents.DotNetBar.PanelEx()
        Me.button16 = New DevComponents.DotNetBar.PanelEx()
        Me.button69 = New DevComponents.DotNetBar.PanelEx()
        Me.button51 = New DevComponents.DotNetBar.PanelEx()
        Me.button33 = New DevComponents.DotNetBar.PanelEx()
        Me.button15 = New DevComponents.DotNetBar.PanelEx()
        Me.button68 = New DevComponents.DotNetBar.PanelEx()
        Me.button50 = New DevComponents.DotNetBar.PanelEx()
        Me.button32 = New DevComponents.DotNetBar.PanelEx()
        Me.button14 = New DevComponents.DotNetBar.PanelEx()
        Me.button67 = New DevComponents.DotNetBar.PanelEx()
        Me.button49 = New DevComponents.DotNetBar.PanelEx()
        Me.button31 = New DevComponents.DotNetBar.PanelEx()
        Me.button13 = New DevComponents.DotNetBar.PanelEx()
        Me.button66 = New DevComponents.DotNetBar.PanelEx()
        Me.button48 = New DevComponents.DotNetBar.PanelEx()
        Me.button30 = New DevComponents.DotNetBar.PanelEx()
        Me.button12 = New DevComponents.DotNetBar.PanelEx()
        Me.button65 = New DevComponents.DotNetBar.PanelEx()
        Me.button47 = New DevComponents.DotNetBar.PanelEx()
        Me.button29 = New DevComponents.DotNetBar.PanelEx()
        Me.button11 = New DevComponents.DotNetBar.PanelEx()
        Me.button64 = New DevComponents.DotNetBar.PanelEx()
        Me.button46 = New DevComponents.DotNetBar.PanelEx()
        Me.button28 = New DevComponents.DotNetBar.PanelEx()
        Me.button10 = New DevComponents.DotNetBar.PanelEx()
        Me.button63 = New DevComponents.DotNetBar.PanelEx()
        Me.button45 = New DevComponents.DotNetBar.PanelEx()
        Me.button27 = New DevComponents.DotNetBar.PanelEx()
        Me.button9 = New DevComponents.DotNetBar.PanelEx()
        Me.button62 = New DevComponents.DotNetBar.PanelEx()
        Me.button44 = New DevComponents.DotNetBar.PanelEx()
        Me.button8 = New DevComponents.DotNetBar.PanelEx()
        Me.button61 = New DevComponents.DotNetBar.PanelEx()
        Me.button43 = New DevComponents.DotNetBar.PanelEx()
        Me.button25 = New DevComponents.DotNetBar.PanelEx()
        Me.button7 = New DevComponents.DotNetBar.PanelEx()
        Me.button60 = New DevComponents.DotNetBar.PanelEx()
        Me.button42 = New DevComponents.DotNetBar.PanelEx()
        Me.button24 = New DevComponents.DotNetBar.PanelEx()
        Me.button6 = New DevComponents.DotNetBar.PanelEx()
        Me.button59 = New DevComponents.DotNetBar.PanelEx()
        Me.button41 = New DevComponents.DotNetBar.PanelEx()
        Me.button23 = New DevComponents.DotNetBar.PanelEx()
        Me.button5 = New DevComponents.DotNetBar.PanelEx()
        Me.button58 = New DevComponents.DotNetBar.PanelEx()
        Me.button40 = New DevComponents.DotNetBar.PanelEx()
        Me.button22 = New DevComponents.DotNetBar.PanelEx()
        Me.button4 = New DevComponents.DotNetBar.PanelEx()
        Me.button57 = New DevComponents.DotNetBar.PanelEx()
        Me.button39 = New DevComponents.DotNetBar.PanelEx()
        Me.button21 = New DevComponents.DotNetBar.PanelEx()
        Me.button3 = New DevComponents.DotNetBar.PanelEx()
        Me.button56 = New DevComponents.DotNetBar.PanelEx()
        Me.button38 = New DevComponents.DotNetBar.PanelEx()
        Me.button20 = New DevComponents.DotNetBar.PanelEx()
        Me.button2 = New DevComponents.DotNetBar.PanelEx()
        Me.button55 = New DevComponents.DotNetBar.PanelEx()
        Me.button37 = New DevComponents.DotNetBar.PanelEx()
        Me.button1 = New DevComponents.DotNetBar.PanelEx()
        Me.button26 = New DevComponents.DotNetBar.PanelEx()
        Me.button19 = New DevComponents.DotNetBar.PanelEx()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem105 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem37 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem64 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem65 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem66 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem67 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem68 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem69 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem70 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem72 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem73 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem74 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem75 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem45 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem46 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem47 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem76 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem77 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem78 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem79 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem49 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem81 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem50 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem51 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem52 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem54 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem56 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem57 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem58 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem59 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem60 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem89 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem90 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem91 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem92 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem61 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem93 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem95 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem62 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem63 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem71 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem80 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem82 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem83 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem84 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem85 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem86 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem55 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem87 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem88 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem94 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem96 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem97 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem98 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem99 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem100 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem101 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem102 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem103 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem104 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem107 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem106 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarAndDockingController1 = New DevExpress.XtraBars.BarAndDockingController(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarHeaderItem1 = New DevExpress.XtraBars.BarHeaderItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.cmenutitle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cstartups = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmenucenter = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cdescription = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmenuhide = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cicons = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctextcolor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cbackcolor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.crunstyle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cadmin = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.claunchatstart = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cpassword = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cprompt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmacro = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cdefaultdir = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cswitches = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ccommandline = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.small21 = New System.Windows.Forms.PictureBox()
        Me.small22 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BcTrialVersion1 = New Bestcode.BcTrialVersion(Me.components)
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel1.SuspendLayout()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.small22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar1
        '
        Me.Bar1.AccessibleDescription = "Bar1 (Bar1)"
        Me.Bar1.AccessibleName = "Bar1"
        Me.Bar1.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar1.AlwaysDisplayKeyAccelerators = True
        Me.Bar1.AntiAlias = True
        Me.Bar1.AutoCreateCaptionMenu = False
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.MenuBar
        Me.Bar1.CanAutoHide = False
        Me.Bar1.CanCustomize = False
        Me.Bar1.CanDockBottom = False
        Me.Bar1.CanDockLeft = False
        Me.Bar1.CanDockRight = False
        Me.Bar1.CanDockTab = False
        Me.Bar1.CanDockTop = False
        Me.Bar1.CanMaximizeFloating = False
        Me.Bar1.CanMove = False
        Me.Bar1.CanReorderTabs = False
        Me.Bar1.CanUndock = False
        Me.Bar1.ColorScheme.PredefinedColorScheme = DevComponents.DotNetBar.ePredefinedColorScheme.Silver2003
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Bar1.DockTabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.Bar1.DoubleClickBehavior = DevComponents.DotNetBar.eDoubleClickBarBehavior.[Default]
        Me.Bar1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Bar1.IsMaximized = False
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.ButtonItem2, Me.LabelItem3, Me.ButtonItem3, Me.ButtonItem13, Me.ButtonItem14, Me.ButtonItem123, Me.LabelItem1, Me.ButtonItem17, Me.ButtonItem20, Me.LabelItem4, Me.ButtonItem16, Me.ButtonItem15, Me.LabelItem2, Me.ButtonItem18, Me.LabelItem6, Me.ButtonItem19})
        Me.Bar1.ItemSpacing = 3
        Me.Bar1.Location = New System.Drawing.Point(0, 0)
        Me.Bar1.Margin = New System.Windows.Forms.Padding(0)
        Me.Bar1.MaximumSize = New System.Drawing.Size(0, 42)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.PaddingBottom = 2
        Me.Bar1.PaddingLeft = 5
        Me.Bar1.PaddingRight = 5
        Me.Bar1.PaddingTop = 2
        Me.Bar1.RoundCorners = False
        Me.Bar1.SaveLayoutChanges = False
        Me.Bar1.SingleLineColor = System.Drawing.SystemColors.AppWorkspace
        Me.Bar1.Size = New System.Drawing.Size(1235, 42)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Bar1.TabIndex = 0
        Me.Bar1.TabStop = False
        '
        'ButtonItem1
        '
        Me.ButtonItem1.AutoExpandOnClick = True
        Me.ButtonItem1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem1.CanCustomize = False
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.ImagePaddingHorizontal = 7
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.ManagerControlled
        Me.ButtonItem1.ShowSubItems = False
        Me.ButtonItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem21, Me.ButtonItem35, Me.ButtonItem39, Me.ButtonItem22, Me.ButtonItem118, Me.ButtonItem38})
        Me.ButtonItem1.Text = " Power"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.AutoExpandOnClick = True
        Me.ButtonItem21.Icon = CType(resources.GetObject("ButtonItem21.Icon"), System.Drawing.Icon)
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlO)
        Me.ButtonItem21.Text = "Shut Down"
        '
        'ButtonItem35
        '
        Me.ButtonItem35.Image = CType(resources.GetObject("ButtonItem35.Image"), System.Drawing.Image)
        Me.ButtonItem35.Name = "ButtonItem35"
        Me.ButtonItem35.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlS)
        Me.ButtonItem35.Text = "Sleep"
        '
        'ButtonItem39
        '
        Me.ButtonItem39.Image = CType(resources.GetObject("ButtonItem39.Image"), System.Drawing.Image)
        Me.ButtonItem39.Name = "ButtonItem39"
        Me.ButtonItem39.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlH)
        Me.ButtonItem39.Text = "Hibernate"
        '
        'ButtonItem22
        '
        Me.ButtonItem22.BeginGroup = True
        Me.ButtonItem22.Image = CType(resources.GetObject("ButtonItem22.Image"), System.Drawing.Image)
        Me.ButtonItem22.Name = "ButtonItem22"
        Me.ButtonItem22.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlL)
        Me.ButtonItem22.Text = "Lock Computer"
        '
        'ButtonItem118
        '
        Me.ButtonItem118.BeginGroup = True
        Me.ButtonItem118.Image = CType(resources.GetObject("ButtonItem118.Image"), System.Drawing.Image)
        Me.ButtonItem118.Name = "ButtonItem118"
        Me.ButtonItem118.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftS)
        Me.ButtonItem118.Text = "Screen Saver"
        '
        'ButtonItem38
        '
        Me.ButtonItem38.BeginGroup = True
        Me.ButtonItem38.Icon = CType(resources.GetObject("ButtonItem38.Icon"), System.Drawing.Icon)
        Me.ButtonItem38.Name = "ButtonItem38"
        Me.ButtonItem38.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlU)
        Me.ButtonItem38.Text = "Sign Out"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.CanCustomize = False
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlR)
        Me.ButtonItem2.Text = " Restart"
        '
        'LabelItem3
        '
        Me.LabelItem3.BeginGroup = True
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Width = 2
        '
        'ButtonItem3
        '
        Me.ButtonItem3.AutoExpandOnClick = True
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.CanCustomize = False
        Me.ButtonItem3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImagePaddingHorizontal = 7
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.ManagerControlled
        Me.ButtonItem3.ShowSubItems = False
        Me.ButtonItem3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem23, Me.ButtonItem24, Me.ButtonItem36})
        Me.ButtonItem3.Text = " Find"
        '
        'ButtonItem23
        '
        Me.ButtonItem23.Image = CType(resources.GetObject("ButtonItem23.Image"), System.Drawing.Image)
        Me.ButtonItem23.Name = "ButtonItem23"
        Me.ButtonItem23.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF)
        Me.ButtonItem23.Text = "Find Menu Button..."
        '
        'ButtonItem24
        '
        Me.ButtonItem24.Image = CType(resources.GetObject("ButtonItem24.Image"), System.Drawing.Image)
        Me.ButtonItem24.Name = "ButtonItem24"
        Me.ButtonItem24.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F12)
        Me.ButtonItem24.Text = "Find Next"
        '
        'ButtonItem36
        '
        Me.ButtonItem36.BeginGroup = True
        Me.ButtonItem36.Image = CType(resources.GetObject("ButtonItem36.Image"), System.Drawing.Image)
        Me.ButtonItem36.Name = "ButtonItem36"
        Me.ButtonItem36.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F11)
        Me.ButtonItem36.Text = "Windows Search..."
        '
        'ButtonItem13
        '
        Me.ButtonItem13.AutoExpandOnClick = True
        Me.ButtonItem13.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem13.CanCustomize = False
        Me.ButtonItem13.Image = CType(resources.GetObject("ButtonItem13.Image"), System.Drawing.Image)
        Me.ButtonItem13.ImagePaddingHorizontal = 7
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.ManagerControlled
        Me.ButtonItem13.ShowSubItems = False
        Me.ButtonItem13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem25, Me.ButtonItem128, Me.ButtonItem130, Me.ButtonItem142, Me.ButtonItem146, Me.ButtonItem149, Me.ButtonItem153, Me.ButtonItem156, Me.ButtonItem160, Me.ButtonItem40, Me.ButtonItem159, Me.ButtonItem165, Me.ButtonItem43, Me.ButtonItem99, Me.ButtonItem32, Me.ButtonItem177, Me.ButtonItem50, Me.ButtonItem55, Me.ButtonItem61})
        Me.ButtonItem13.Text = " Panel"
        '
        'ButtonItem25
        '
        Me.ButtonItem25.Image = CType(resources.GetObject("ButtonItem25.Image"), System.Drawing.Image)
        Me.ButtonItem25.Name = "ButtonItem25"
        Me.ButtonItem25.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftC)
        Me.ButtonItem25.Text = "Classic Control Panel..."
        '
        'ButtonItem128
        '
        Me.ButtonItem128.Image = CType(resources.GetObject("ButtonItem128.Image"), System.Drawing.Image)
        Me.ButtonItem128.Name = "ButtonItem128"
        Me.ButtonItem128.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.ButtonItem128.Text = "Windows Settings..."
        '
        'ButtonItem130
        '
        Me.ButtonItem130.BeginGroup = True
        Me.ButtonItem130.Image = CType(resources.GetObject("ButtonItem130.Image"), System.Drawing.Image)
        Me.ButtonItem130.Name = "ButtonItem130"
        Me.ButtonItem130.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem42, Me.ButtonItem53, Me.ButtonItem140, Me.ButtonItem51, Me.ButtonItem141, Me.ButtonItem163, Me.ButtonItem57, Me.ButtonItem60, Me.ButtonItem173})
        Me.ButtonItem130.Text = "System"
        '
        'ButtonItem42
        '
        Me.ButtonItem42.Image = CType(resources.GetObject("ButtonItem42.Image"), System.Drawing.Image)
        Me.ButtonItem42.Name = "ButtonItem42"
        Me.ButtonItem42.Text = "Display..."
        '
        'ButtonItem53
        '
        Me.ButtonItem53.Image = CType(resources.GetObject("ButtonItem53.Image"), System.Drawing.Image)
        Me.ButtonItem53.Name = "ButtonItem53"
        Me.ButtonItem53.Text = "Sound..."
        '
        'ButtonItem140
        '
        Me.ButtonItem140.Image = CType(resources.GetObject("ButtonItem140.Image"), System.Drawing.Image)
        Me.ButtonItem140.Name = "ButtonItem140"
        Me.ButtonItem140.Text = "Notifications && Actions..."
        '
        'ButtonItem51
        '
        Me.ButtonItem51.Image = CType(resources.GetObject("ButtonItem51.Image"), System.Drawing.Image)
        Me.ButtonItem51.Name = "ButtonItem51"
        Me.ButtonItem51.Text = "Power && Sleep..."
        '
        'ButtonItem141
        '
        Me.ButtonItem141.Image = CType(resources.GetObject("ButtonItem141.Image"), System.Drawing.Image)
        Me.ButtonItem141.Name = "ButtonItem141"
        Me.ButtonItem141.Text = "Storage..."
        '
        'ButtonItem163
        '
        Me.ButtonItem163.Image = CType(resources.GetObject("ButtonItem163.Image"), System.Drawing.Image)
        Me.ButtonItem163.Name = "ButtonItem163"
        Me.ButtonItem163.Text = "About..."
        '
        'ButtonItem57
        '
        Me.ButtonItem57.BeginGroup = True
        Me.ButtonItem57.Image = CType(resources.GetObject("ButtonItem57.Image"), System.Drawing.Image)
        Me.ButtonItem57.Name = "ButtonItem57"
        Me.ButtonItem57.Text = "Volume Control..."
        '
        'ButtonItem60
        '
        Me.ButtonItem60.Image = CType(resources.GetObject("ButtonItem60.Image"), System.Drawing.Image)
        Me.ButtonItem60.Name = "ButtonItem60"
        Me.ButtonItem60.Text = "Recycle Bin Properties..."
        '
        'ButtonItem173
        '
        Me.ButtonItem173.Image = CType(resources.GetObject("ButtonItem173.Image"), System.Drawing.Image)
        Me.ButtonItem173.Name = "ButtonItem173"
        Me.ButtonItem173.Text = "Power Options..."
        '
        'ButtonItem142
        '
        Me.ButtonItem142.Image = CType(resources.GetObject("ButtonItem142.Image"), System.Drawing.Image)
        Me.ButtonItem142.Name = "ButtonItem142"
        Me.ButtonItem142.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem143, Me.ButtonItem145, Me.ButtonItem166, Me.ButtonItem144, Me.ButtonItem44, Me.ButtonItem172})
        Me.ButtonItem142.Text = "Personalization"
        '
        'ButtonItem143
        '
        Me.ButtonItem143.Image = CType(resources.GetObject("ButtonItem143.Image"), System.Drawing.Image)
        Me.ButtonItem143.Name = "ButtonItem143"
        Me.ButtonItem143.Text = "Background..."
        '
        'ButtonItem145
        '
        Me.ButtonItem145.Image = CType(resources.GetObject("ButtonItem145.Image"), System.Drawing.Image)
        Me.ButtonItem145.Name = "ButtonItem145"
        Me.ButtonItem145.Text = "Colors..."
        '
        'ButtonItem166
        '
        Me.ButtonItem166.Image = CType(resources.GetObject("ButtonItem166.Image"), System.Drawing.Image)
        Me.ButtonItem166.Name = "ButtonItem166"
        Me.ButtonItem166.Text = "Lock Screen..."
        '
        'ButtonItem144
        '
        Me.ButtonItem144.Image = CType(resources.GetObject("ButtonItem144.Image"), System.Drawing.Image)
        Me.ButtonItem144.Name = "ButtonItem144"
        Me.ButtonItem144.Text = "Themes..."
        '
        'ButtonItem44
        '
        Me.ButtonItem44.Image = CType(resources.GetObject("ButtonItem44.Image"), System.Drawing.Image)
        Me.ButtonItem44.Name = "ButtonItem44"
        Me.ButtonItem44.Text = "Fonts..."
        '
        'ButtonItem172
        '
        Me.ButtonItem172.BeginGroup = True
        Me.ButtonItem172.Image = CType(resources.GetObject("ButtonItem172.Image"), System.Drawing.Image)
        Me.ButtonItem172.Name = "ButtonItem172"
        Me.ButtonItem172.Text = "Screen Saver..."
        '
        'ButtonItem146
        '
        Me.ButtonItem146.Image = CType(resources.GetObject("ButtonItem146.Image"), System.Drawing.Image)
        Me.ButtonItem146.Name = "ButtonItem146"
        Me.ButtonItem146.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem167, Me.ButtonItem147, Me.ButtonItem148, Me.ButtonItem49, Me.ButtonItem45, Me.ButtonItem48})
        Me.ButtonItem146.Text = "Network && Internet"
        '
        'ButtonItem167
        '
        Me.ButtonItem167.Image = CType(resources.GetObject("ButtonItem167.Image"), System.Drawing.Image)
        Me.ButtonItem167.Name = "ButtonItem167"
        Me.ButtonItem167.Text = "Status..."
        '
        'ButtonItem147
        '
        Me.ButtonItem147.Image = CType(resources.GetObject("ButtonItem147.Image"), System.Drawing.Image)
        Me.ButtonItem147.Name = "ButtonItem147"
        Me.ButtonItem147.Text = "Wi-Fi..."
        '
        'ButtonItem148
        '
        Me.ButtonItem148.Image = CType(resources.GetObject("ButtonItem148.Image"), System.Drawing.Image)
        Me.ButtonItem148.Name = "ButtonItem148"
        Me.ButtonItem148.Text = "Ethernet..."
        '
        'ButtonItem49
        '
        Me.ButtonItem49.BeginGroup = True
        Me.ButtonItem49.Image = CType(resources.GetObject("ButtonItem49.Image"), System.Drawing.Image)
        Me.ButtonItem49.Name = "ButtonItem49"
        Me.ButtonItem49.Text = "Network Connections..."
        '
        'ButtonItem45
        '
        Me.ButtonItem45.Image = CType(resources.GetObject("ButtonItem45.Image"), System.Drawing.Image)
        Me.ButtonItem45.Name = "ButtonItem45"
        Me.ButtonItem45.Text = "Internet Options..."
        '
        'ButtonItem48
        '
        Me.ButtonItem48.Image = CType(resources.GetObject("ButtonItem48.Image"), System.Drawing.Image)
        Me.ButtonItem48.Name = "ButtonItem48"
        Me.ButtonItem48.Text = "Network && Sharing..."
        '
        'ButtonItem149
        '
        Me.ButtonItem149.Image = CType(resources.GetObject("ButtonItem149.Image"), System.Drawing.Image)
        Me.ButtonItem149.Name = "ButtonItem149"
        Me.ButtonItem149.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem59, Me.ButtonItem150, Me.ButtonItem151, Me.ButtonItem152, Me.ButtonItem124, Me.ButtonItem52, Me.ButtonItem58})
        Me.ButtonItem149.Text = "Update && Security"
        '
        'ButtonItem59
        '
        Me.ButtonItem59.Image = CType(resources.GetObject("ButtonItem59.Image"), System.Drawing.Image)
        Me.ButtonItem59.Name = "ButtonItem59"
        Me.ButtonItem59.Text = "Windows Update..."
        '
        'ButtonItem150
        '
        Me.ButtonItem150.Image = CType(resources.GetObject("ButtonItem150.Image"), System.Drawing.Image)
        Me.ButtonItem150.Name = "ButtonItem150"
        Me.ButtonItem150.Text = "Windows Security..."
        '
        'ButtonItem151
        '
        Me.ButtonItem151.Image = CType(resources.GetObject("ButtonItem151.Image"), System.Drawing.Image)
        Me.ButtonItem151.Name = "ButtonItem151"
        Me.ButtonItem151.Text = "Backup..."
        '
        'ButtonItem152
        '
        Me.ButtonItem152.Image = CType(resources.GetObject("ButtonItem152.Image"), System.Drawing.Image)
        Me.ButtonItem152.Name = "ButtonItem152"
        Me.ButtonItem152.Text = "Recovery..."
        '
        'ButtonItem124
        '
        Me.ButtonItem124.BeginGroup = True
        Me.ButtonItem124.Image = CType(resources.GetObject("ButtonItem124.Image"), System.Drawing.Image)
        Me.ButtonItem124.Name = "ButtonItem124"
        Me.ButtonItem124.Text = "System Restore..."
        '
        'ButtonItem52
        '
        Me.ButtonItem52.Image = CType(resources.GetObject("ButtonItem52.Image"), System.Drawing.Image)
        Me.ButtonItem52.Name = "ButtonItem52"
        Me.ButtonItem52.Text = "Security && Maintenance..."
        '
        'ButtonItem58
        '
        Me.ButtonItem58.Image = CType(resources.GetObject("ButtonItem58.Image"), System.Drawing.Image)
        Me.ButtonItem58.Name = "ButtonItem58"
        Me.ButtonItem58.Text = "Windows Firewall..."
        '
        'ButtonItem153
        '
        Me.ButtonItem153.Image = CType(resources.GetObject("ButtonItem153.Image"), System.Drawing.Image)
        Me.ButtonItem153.Name = "ButtonItem153"
        Me.ButtonItem153.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem154, Me.ButtonItem41, Me.ButtonItem155, Me.ButtonItem37})
        Me.ButtonItem153.Text = "Apps"
        '
        'ButtonItem154
        '
        Me.ButtonItem154.Image = CType(resources.GetObject("ButtonItem154.Image"), System.Drawing.Image)
        Me.ButtonItem154.Name = "ButtonItem154"
        Me.ButtonItem154.Text = "Apps && Features..."
        '
        'ButtonItem41
        '
        Me.ButtonItem41.Image = CType(resources.GetObject("ButtonItem41.Image"), System.Drawing.Image)
        Me.ButtonItem41.Name = "ButtonItem41"
        Me.ButtonItem41.Text = "Default Apps..."
        '
        'ButtonItem155
        '
        Me.ButtonItem155.Image = CType(resources.GetObject("ButtonItem155.Image"), System.Drawing.Image)
        Me.ButtonItem155.Name = "ButtonItem155"
        Me.ButtonItem155.Text = "Startup..."
        '
        'ButtonItem37
        '
        Me.ButtonItem37.BeginGroup = True
        Me.ButtonItem37.Image = CType(resources.GetObject("ButtonItem37.Image"), System.Drawing.Image)
        Me.ButtonItem37.Name = "ButtonItem37"
        Me.ButtonItem37.Text = "Programs && Features..."
        '
        'ButtonItem156
        '
        Me.ButtonItem156.Image = CType(resources.GetObject("ButtonItem156.Image"), System.Drawing.Image)
        Me.ButtonItem156.Name = "ButtonItem156"
        Me.ButtonItem156.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem164, Me.ButtonItem157, Me.ButtonItem158, Me.ButtonItem56})
        Me.ButtonItem156.Text = "Accounts"
        '
        'ButtonItem164
        '
        Me.ButtonItem164.Image = CType(resources.GetObject("ButtonItem164.Image"), System.Drawing.Image)
        Me.ButtonItem164.Name = "ButtonItem164"
        Me.ButtonItem164.Text = "Your Info..."
        '
        'ButtonItem157
        '
        Me.ButtonItem157.Image = CType(resources.GetObject("ButtonItem157.Image"), System.Drawing.Image)
        Me.ButtonItem157.Name = "ButtonItem157"
        Me.ButtonItem157.Text = "Sign-in Options..."
        '
        'ButtonItem158
        '
        Me.ButtonItem158.Image = CType(resources.GetObject("ButtonItem158.Image"), System.Drawing.Image)
        Me.ButtonItem158.Name = "ButtonItem158"
        Me.ButtonItem158.Text = "Family && Other Users..."
        '
        'ButtonItem56
        '
        Me.ButtonItem56.BeginGroup = True
        Me.ButtonItem56.Image = CType(resources.GetObject("ButtonItem56.Image"), System.Drawing.Image)
        Me.ButtonItem56.Name = "ButtonItem56"
        Me.ButtonItem56.Text = "User Accounts..."
        '
        'ButtonItem160
        '
        Me.ButtonItem160.Image = CType(resources.GetObject("ButtonItem160.Image"), System.Drawing.Image)
        Me.ButtonItem160.Name = "ButtonItem160"
        Me.ButtonItem160.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem162, Me.ButtonItem161, Me.ButtonItem46, Me.ButtonItem47, Me.ButtonItem26})
        Me.ButtonItem160.Text = "Devices"
        '
        'ButtonItem162
        '
        Me.ButtonItem162.Image = CType(resources.GetObject("ButtonItem162.Image"), Global.System.Drawing.Image)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
