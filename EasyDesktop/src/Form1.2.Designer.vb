Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'ButtonItem162
        '
        Me.ButtonItem162.Name = "ButtonItem162"
        Me.ButtonItem162.Text = "Bluetooth && Other Devices..."
        '
        'ButtonItem161
        '
        Me.ButtonItem161.Image = CType(resources.GetObject("ButtonItem161.Image"), System.Drawing.Image)
        Me.ButtonItem161.Name = "ButtonItem161"
        Me.ButtonItem161.Text = "Printers && Scanners..."
        '
        'ButtonItem46
        '
        Me.ButtonItem46.Image = CType(resources.GetObject("ButtonItem46.Image"), System.Drawing.Image)
        Me.ButtonItem46.Name = "ButtonItem46"
        Me.ButtonItem46.Text = "Mouse / Touchpad..."
        '
        'ButtonItem47
        '
        Me.ButtonItem47.Image = CType(resources.GetObject("ButtonItem47.Image"), System.Drawing.Image)
        Me.ButtonItem47.Name = "ButtonItem47"
        Me.ButtonItem47.Text = "Typing..."
        '
        'ButtonItem26
        '
        Me.ButtonItem26.BeginGroup = True
        Me.ButtonItem26.Image = CType(resources.GetObject("ButtonItem26.Image"), System.Drawing.Image)
        Me.ButtonItem26.Name = "ButtonItem26"
        Me.ButtonItem26.Text = "Devices && Printers..."
        '
        'ButtonItem40
        '
        Me.ButtonItem40.Image = CType(resources.GetObject("ButtonItem40.Image"), System.Drawing.Image)
        Me.ButtonItem40.Name = "ButtonItem40"
        Me.ButtonItem40.Text = "Time && Language..."
        '
        'ButtonItem159
        '
        Me.ButtonItem159.Image = CType(resources.GetObject("ButtonItem159.Image"), System.Drawing.Image)
        Me.ButtonItem159.Name = "ButtonItem159"
        Me.ButtonItem159.Text = "Privacy..."
        '
        'ButtonItem165
        '
        Me.ButtonItem165.BeginGroup = True
        Me.ButtonItem165.Image = CType(resources.GetObject("ButtonItem165.Image"), System.Drawing.Image)
        Me.ButtonItem165.Name = "ButtonItem165"
        Me.ButtonItem165.Text = "Task Manager..."
        '
        'ButtonItem43
        '
        Me.ButtonItem43.Image = CType(resources.GetObject("ButtonItem43.Image"), System.Drawing.Image)
        Me.ButtonItem43.Name = "ButtonItem43"
        Me.ButtonItem43.Text = "File Explorer Options..."
        '
        'ButtonItem99
        '
        Me.ButtonItem99.Image = CType(resources.GetObject("ButtonItem99.Image"), System.Drawing.Image)
        Me.ButtonItem99.Name = "ButtonItem99"
        Me.ButtonItem99.Text = "Run..."
        '
        'ButtonItem32
        '
        Me.ButtonItem32.Image = CType(resources.GetObject("ButtonItem32.Image"), System.Drawing.Image)
        Me.ButtonItem32.Name = "ButtonItem32"
        Me.ButtonItem32.Text = "Registry Editor..."
        '
        'ButtonItem177
        '
        Me.ButtonItem177.Image = CType(resources.GetObject("ButtonItem177.Image"), System.Drawing.Image)
        Me.ButtonItem177.Name = "ButtonItem177"
        Me.ButtonItem177.Text = "Computer Management..."
        '
        'ButtonItem50
        '
        Me.ButtonItem50.Image = CType(resources.GetObject("ButtonItem50.Image"), System.Drawing.Image)
        Me.ButtonItem50.Name = "ButtonItem50"
        Me.ButtonItem50.Text = "Device Manager..."
        '
        'ButtonItem55
        '
        Me.ButtonItem55.Image = CType(resources.GetObject("ButtonItem55.Image"), System.Drawing.Image)
        Me.ButtonItem55.Name = "ButtonItem55"
        Me.ButtonItem55.Text = "Task Scheduler..."
        '
        'ButtonItem61
        '
        Me.ButtonItem61.BeginGroup = True
        Me.ButtonItem61.Image = CType(resources.GetObject("ButtonItem61.Image"), System.Drawing.Image)
        Me.ButtonItem61.Name = "ButtonItem61"
        Me.ButtonItem61.Text = "Empty Recycle Bin"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.AutoExpandOnClick = True
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.CanCustomize = False
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImagePaddingHorizontal = 7
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.PopupAnimation = CType(0, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem14.ShowSubItems = False
        Me.ButtonItem14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem121, Me.ButtonItem97, Me.ButtonItem64, Me.ButtonItem127, Me.ButtonItem168, Me.ButtonItem129, Me.ButtonItem70, Me.ButtonItem63, Me.ButtonItem28, Me.ButtonItem62, Me.ButtonItem66, Me.ButtonItem27, Me.ButtonItem169, Me.ButtonItem125, Me.ButtonItem126})
        Me.ButtonItem14.Text = " Explore"
        '
        'ButtonItem121
        '
        Me.ButtonItem121.Image = CType(resources.GetObject("ButtonItem121.Image"), System.Drawing.Image)
        Me.ButtonItem121.Name = "ButtonItem121"
        Me.ButtonItem121.Text = "Classic Start Menu  •  Current User"
        '
        'ButtonItem97
        '
        Me.ButtonItem97.Image = CType(resources.GetObject("ButtonItem97.Image"), System.Drawing.Image)
        Me.ButtonItem97.Name = "ButtonItem97"
        Me.ButtonItem97.Text = "Classic Start Menu  •  All Users"
        '
        'ButtonItem64
        '
        Me.ButtonItem64.BeginGroup = True
        Me.ButtonItem64.Image = CType(resources.GetObject("ButtonItem64.Image"), System.Drawing.Image)
        Me.ButtonItem64.Name = "ButtonItem64"
        Me.ButtonItem64.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlM)
        Me.ButtonItem64.Text = "This PC..."
        '
        'ButtonItem127
        '
        Me.ButtonItem127.Image = CType(resources.GetObject("ButtonItem127.Image"), System.Drawing.Image)
        Me.ButtonItem127.Name = "ButtonItem127"
        Me.ButtonItem127.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        Me.ButtonItem127.Text = "File Explorer..."
        '
        'ButtonItem168
        '
        Me.ButtonItem168.BeginGroup = True
        Me.ButtonItem168.Image = CType(resources.GetObject("ButtonItem168.Image"), System.Drawing.Image)
        Me.ButtonItem168.Name = "ButtonItem168"
        Me.ButtonItem168.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem71, Me.ButtonItem72, Me.ButtonItem73, Me.ButtonItem74, Me.ButtonItem75, Me.ButtonItem76, Me.ButtonItem77, Me.ButtonItem78, Me.ButtonItem79, Me.ButtonItem80, Me.ButtonItem81, Me.ButtonItem82, Me.ButtonItem83, Me.ButtonItem84, Me.ButtonItem85, Me.ButtonItem86, Me.ButtonItem87, Me.ButtonItem88, Me.ButtonItem89, Me.ButtonItem90, Me.ButtonItem91, Me.ButtonItem92, Me.ButtonItem93, Me.ButtonItem94, Me.ButtonItem95, Me.ButtonItem96})
        Me.ButtonItem168.Text = "Drives"
        '
        'ButtonItem71
        '
        Me.ButtonItem71.Name = "ButtonItem71"
        Me.ButtonItem71.Text = "a"
        Me.ButtonItem71.Visible = False
        '
        'ButtonItem72
        '
        Me.ButtonItem72.Name = "ButtonItem72"
        Me.ButtonItem72.Text = "b"
        Me.ButtonItem72.Visible = False
        '
        'ButtonItem73
        '
        Me.ButtonItem73.Name = "ButtonItem73"
        Me.ButtonItem73.Text = "c"
        Me.ButtonItem73.Visible = False
        '
        'ButtonItem74
        '
        Me.ButtonItem74.Name = "ButtonItem74"
        Me.ButtonItem74.Text = "d"
        Me.ButtonItem74.Visible = False
        '
        'ButtonItem75
        '
        Me.ButtonItem75.Name = "ButtonItem75"
        Me.ButtonItem75.Text = "e"
        Me.ButtonItem75.Visible = False
        '
        'ButtonItem76
        '
        Me.ButtonItem76.Name = "ButtonItem76"
        Me.ButtonItem76.Text = "f"
        Me.ButtonItem76.Visible = False
        '
        'ButtonItem77
        '
        Me.ButtonItem77.Name = "ButtonItem77"
        Me.ButtonItem77.Text = "g"
        Me.ButtonItem77.Visible = False
        '
        'ButtonItem78
        '
        Me.ButtonItem78.Name = "ButtonItem78"
        Me.ButtonItem78.Text = "h"
        Me.ButtonItem78.Visible = False
        '
        'ButtonItem79
        '
        Me.ButtonItem79.Name = "ButtonItem79"
        Me.ButtonItem79.Text = "i"
        Me.ButtonItem79.Visible = False
        '
        'ButtonItem80
        '
        Me.ButtonItem80.Name = "ButtonItem80"
        Me.ButtonItem80.Text = "j"
        Me.ButtonItem80.Visible = False
        '
        'ButtonItem81
        '
        Me.ButtonItem81.Name = "ButtonItem81"
        Me.ButtonItem81.Text = "k"
        Me.ButtonItem81.Visible = False
        '
        'ButtonItem82
        '
        Me.ButtonItem82.Name = "ButtonItem82"
        Me.ButtonItem82.Text = "l"
        Me.ButtonItem82.Visible = False
        '
        'ButtonItem83
        '
        Me.ButtonItem83.Name = "ButtonItem83"
        Me.ButtonItem83.Text = "m"
        Me.ButtonItem83.Visible = False
        '
        'ButtonItem84
        '
        Me.ButtonItem84.Name = "ButtonItem84"
        Me.ButtonItem84.Text = "n"
        Me.ButtonItem84.Visible = False
        '
        'ButtonItem85
        '
        Me.ButtonItem85.Name = "ButtonItem85"
        Me.ButtonItem85.Text = "o"
        Me.ButtonItem85.Visible = False
        '
        'ButtonItem86
        '
        Me.ButtonItem86.Name = "ButtonItem86"
        Me.ButtonItem86.Text = "p"
        Me.ButtonItem86.Visible = False
        '
        'ButtonItem87
        '
        Me.ButtonItem87.Name = "ButtonItem87"
        Me.ButtonItem87.Text = "q"
        Me.ButtonItem87.Visible = False
        '
        'ButtonItem88
        '
        Me.ButtonItem88.Name = "ButtonItem88"
        Me.ButtonItem88.Text = "r"
        Me.ButtonItem88.Visible = False
        '
        'ButtonItem89
        '
        Me.ButtonItem89.Name = "ButtonItem89"
        Me.ButtonItem89.Text = "s"
        Me.ButtonItem89.Visible = False
        '
        'ButtonItem90
        '
        Me.ButtonItem90.Name = "ButtonItem90"
        Me.ButtonItem90.Text = "t"
        Me.ButtonItem90.Visible = False
        '
        'ButtonItem91
        '
        Me.ButtonItem91.Name = "ButtonItem91"
        Me.ButtonItem91.Text = "u"
        Me.ButtonItem91.Visible = False
        '
        'ButtonItem92
        '
        Me.ButtonItem92.Name = "ButtonItem92"
        Me.ButtonItem92.Text = "v"
        Me.ButtonItem92.Visible = False
        '
        'ButtonItem93
        '
        Me.ButtonItem93.Name = "ButtonItem93"
        Me.ButtonItem93.Text = "w"
        Me.ButtonItem93.Visible = False
        '
        'ButtonItem94
        '
        Me.ButtonItem94.Name = "ButtonItem94"
        Me.ButtonItem94.Text = "x"
        Me.ButtonItem94.Visible = False
        '
        'ButtonItem95
        '
        Me.ButtonItem95.Name = "ButtonItem95"
        Me.ButtonItem95.Text = "y"
        Me.ButtonItem95.Visible = False
        '
        'ButtonItem96
        '
        Me.ButtonItem96.Name = "ButtonItem96"
        Me.ButtonItem96.Text = "z"
        Me.ButtonItem96.Visible = False
        '
        'ButtonItem129
        '
        Me.ButtonItem129.BeginGroup = True
        Me.ButtonItem129.Image = CType(resources.GetObject("ButtonItem129.Image"), System.Drawing.Image)
        Me.ButtonItem129.Name = "ButtonItem129"
        Me.ButtonItem129.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftD)
        Me.ButtonItem129.Text = "Downloads..."
        '
        'ButtonItem70
        '
        Me.ButtonItem70.Image = CType(resources.GetObject("ButtonItem70.Image"), System.Drawing.Image)
        Me.ButtonItem70.Name = "ButtonItem70"
        Me.ButtonItem70.Shortcuts.Add(CType(327748, DevComponents.DotNetBar.eShortcut))
        Me.ButtonItem70.Text = "Desktop.."
        '
        'ButtonItem63
        '
        Me.ButtonItem63.Image = CType(resources.GetObject("ButtonItem63.Image"), System.Drawing.Image)
        Me.ButtonItem63.Name = "ButtonItem63"
        Me.ButtonItem63.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        Me.ButtonItem63.Text = "Documents..."
        '
        'ButtonItem28
        '
        Me.ButtonItem28.Image = CType(resources.GetObject("ButtonItem28.Image"), System.Drawing.Image)
        Me.ButtonItem28.Name = "ButtonItem28"
        Me.ButtonItem28.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftM)
        Me.ButtonItem28.Text = "Music..."
        '
        'ButtonItem62
        '
        Me.ButtonItem62.Image = CType(resources.GetObject("ButtonItem62.Image"), System.Drawing.Image)
        Me.ButtonItem62.Name = "ButtonItem62"
        Me.ButtonItem62.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlP)
        Me.ButtonItem62.Text = "Pictures..."
        '
        'ButtonItem66
        '
        Me.ButtonItem66.Image = CType(resources.GetObject("ButtonItem66.Image"), System.Drawing.Image)
        Me.ButtonItem66.Name = "ButtonItem66"
        Me.ButtonItem66.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftF)
        Me.ButtonItem66.Text = "Favorites..."
        '
        'ButtonItem27
        '
        Me.ButtonItem27.Image = CType(resources.GetObject("ButtonItem27.Image"), System.Drawing.Image)
        Me.ButtonItem27.Name = "ButtonItem27"
        Me.ButtonItem27.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.ButtonItem27.Text = "Videos..."
        '
        'ButtonItem169
        '
        Me.ButtonItem169.BeginGroup = True
        Me.ButtonItem169.Image = CType(resources.GetObject("ButtonItem169.Image"), System.Drawing.Image)
        Me.ButtonItem169.Name = "ButtonItem169"
        Me.ButtonItem169.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem67, Me.ButtonItem69, Me.ButtonItem65, Me.ButtonItem68, Me.ButtonItem170, Me.ButtonItem171})
        Me.ButtonItem169.Text = "Other Folders"
        '
        'ButtonItem67
        '
        Me.ButtonItem67.BeginGroup = True
        Me.ButtonItem67.Image = CType(resources.GetObject("ButtonItem67.Image"), System.Drawing.Image)
        Me.ButtonItem67.Name = "ButtonItem67"
        Me.ButtonItem67.Text = "Recycle Bin..."
        '
        'ButtonItem69
        '
        Me.ButtonItem69.Image = CType(resources.GetObject("ButtonItem69.Image"), System.Drawing.Image)
        Me.ButtonItem69.Name = "ButtonItem69"
        Me.ButtonItem69.Text = "Startup Folder..."
        '
        'ButtonItem65
        '
        Me.ButtonItem65.Image = CType(resources.GetObject("ButtonItem65.Image"), System.Drawing.Image)
        Me.ButtonItem65.Name = "ButtonItem65"
        Me.ButtonItem65.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlN)
        Me.ButtonItem65.Text = "Network..."
        '
        'ButtonItem68
        '
        Me.ButtonItem68.Image = CType(resources.GetObject("ButtonItem68.Image"), System.Drawing.Image)
        Me.ButtonItem68.Name = "ButtonItem68"
        Me.ButtonItem68.Text = "TEMP Folder..."
        '
        'ButtonItem170
        '
        Me.ButtonItem170.BeginGroup = True
        Me.ButtonItem170.Image = CType(resources.GetObject("ButtonItem170.Image"), System.Drawing.Image)
        Me.ButtonItem170.Name = "ButtonItem170"
        Me.ButtonItem170.Text = "ProgramData..."
        '
        'ButtonItem171
        '
        Me.ButtonItem171.Image = CType(resources.GetObject("ButtonItem171.Image"), System.Drawing.Image)
        Me.ButtonItem171.Name = "ButtonItem171"
        Me.ButtonItem171.Text = "AppData..."
        '
        'ButtonItem125
        '
        Me.ButtonItem125.BeginGroup = True
        Me.ButtonItem125.Image = CType(resources.GetObject("ButtonItem125.Image"), System.Drawing.Image)
        Me.ButtonItem125.Name = "ButtonItem125"
        Me.ButtonItem125.Text = "Program Files..."
        '
        'ButtonItem126
        '
        Me.ButtonItem126.Image = CType(resources.GetObject("ButtonItem126.Image"), System.Drawing.Image)
        Me.ButtonItem126.Name = "ButtonItem126"
        Me.ButtonItem126.Text = "Program Files (x86)"
        '
        'ButtonItem123
        '
        Me.ButtonItem123.AutoExpandOnClick = True
        Me.ButtonItem123.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem123.CanCustomize = False
        Me.ButtonItem123.Image = CType(resources.GetObject("ButtonItem123.Image"), System.Drawing.Image)
        Me.ButtonItem123.Name = "ButtonItem123"
        Me.ButtonItem123.PopupAnimation = CType(0, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem123.ShowSubItems = False
        Me.ButtonItem123.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1, Me.ItemContainer2, Me.ItemContainer3, Me.ItemContainer4, Me.ItemContainer5, Me.ItemContainer6, Me.ItemContainer7, Me.ItemContainer8, Me.ItemContainer9, Me.ItemContainer10, Me.ItemContainer11, Me.ItemContainer12, Me.ItemContainer13, Me.ButtonItem98})
        Me.ButtonItem123.Text = " Space"
        '
        'ItemContainer1
        '
        '
        '
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart1})
        '
        '
        '
        Me.ItemContainer1.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart1
        '
        Me.MicroChart1.ChartHeight = 40
        Me.MicroChart1.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart1.Name = "MicroChart1"
        Me.MicroChart1.Text = "Drive C: ( 25 GB of 500 GB free ) Hard Disk"
        Me.MicroChart1.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BeginGroup = True
        '
        '
        '
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart2})
        '
        '
        '
        Me.ItemContainer2.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart2
        '
        Me.MicroChart2.ChartHeight = 40
        Me.MicroChart2.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart2.Name = "MicroChart2"
        Me.MicroChart2.Text = "MicroChartItem2"
        Me.MicroChart2.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BeginGroup = True
        '
        '
        '
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart3})
        '
        '
        '
        Me.ItemContainer3.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart3
        '
        Me.MicroChart3.ChartHeight = 40
        Me.MicroChart3.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart3.Name = "MicroChart3"
        Me.MicroChart3.Text = "MicroChartItem3"
        Me.MicroChart3.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BeginGroup = True
        '
        '
        '
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart4})
        '
        '
        '
        Me.ItemContainer4.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart4
        '
        Me.MicroChart4.ChartHeight = 40
        Me.MicroChart4.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart4.Name = "MicroChart4"
        Me.MicroChart4.Text = "MicroChartItem1"
        Me.MicroChart4.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer5
        '
        Me.ItemContainer5.BeginGroup = True
        '
        '
        '
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart5})
        '
        '
        '
        Me.ItemContainer5.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart5
        '
        Me.MicroChart5.ChartHeight = 40
        Me.MicroChart5.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart5.Name = "MicroChart5"
        Me.MicroChart5.Text = "MicroChartItem2"
        Me.MicroChart5.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer6
        '
        Me.ItemContainer6.BeginGroup = True
        '
        '
        '
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart6})
        '
        '
        '
        Me.ItemContainer6.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart6
        '
        Me.MicroChart6.ChartHeight = 40
        Me.MicroChart6.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart6.Name = "MicroChart6"
        Me.MicroChart6.Text = "MicroChartItem3"
        Me.MicroChart6.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer7
        '
        Me.ItemContainer7.BeginGroup = True
        '
        '
        '
        Me.ItemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer7.Name = "ItemContainer7"
        Me.ItemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart7})
        '
        '
        '
        Me.ItemContainer7.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart7
        '
        Me.MicroChart7.ChartHeight = 40
        Me.MicroChart7.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart7.Name = "MicroChart7"
        Me.MicroChart7.Text = "MicroChartItem4"
        Me.MicroChart7.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer8
        '
        Me.ItemContainer8.BeginGroup = True
        '
        '
        '
        Me.ItemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer8.Name = "ItemContainer8"
        Me.ItemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart8})
        '
        '
        '
        Me.ItemContainer8.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart8
        '
        Me.MicroChart8.ChartHeight = 40
        Me.MicroChart8.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart8.Name = "MicroChart8"
        Me.MicroChart8.Text = "MicroChartItem5"
        Me.MicroChart8.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer9
        '
        Me.ItemContainer9.BeginGroup = True
        '
        '
        '
        Me.ItemContainer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart9})
        '
        '
        '
        Me.ItemContainer9.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer9.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart9
        '
        Me.MicroChart9.ChartHeight = 40
        Me.MicroChart9.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart9.Name = "MicroChart9"
        Me.MicroChart9.Text = "MicroChartItem6"
        Me.MicroChart9.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer10
        '
        Me.ItemContainer10.BeginGroup = True
        '
        '
        '
        Me.ItemContainer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart10})
        '
        '
        '
        Me.ItemContainer10.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer10.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart10
        '
        Me.MicroChart10.ChartHeight = 40
        Me.MicroChart10.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart10.Name = "MicroChart10"
        Me.MicroChart10.Text = "MicroChartItem7"
        Me.MicroChart10.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer11
        '
        Me.ItemContainer11.BeginGroup = True
        '
        '
        '
        Me.ItemContainer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart11})
        '
        '
        '
        Me.ItemContainer11.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer11.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart11
        '
        Me.MicroChart11.ChartHeight = 40
        Me.MicroChart11.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart11.Name = "MicroChart11"
        Me.MicroChart11.Text = "MicroChartItem8"
        Me.MicroChart11.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer12
        '
        Me.ItemContainer12.BeginGroup = True
        '
        '
        '
        Me.ItemContainer12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.Name = "ItemContainer12"
        Me.ItemContainer12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart12})
        '
        '
        '
        Me.ItemContainer12.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer12.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart12
        '
        Me.MicroChart12.ChartHeight = 40
        Me.MicroChart12.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart12.Name = "MicroChart12"
        Me.MicroChart12.Text = "MicroChartItem9"
        Me.MicroChart12.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ItemContainer13
        '
        Me.ItemContainer13.BeginGroup = True
        '
        '
        '
        Me.ItemContainer13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.Name = "ItemContainer13"
        Me.ItemContainer13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MicroChart13})
        '
        '
        '
        Me.ItemContainer13.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ItemContainer13.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'MicroChart13
        '
        Me.MicroChart13.ChartHeight = 40
        Me.MicroChart13.ChartType = DevComponents.DotNetBar.eMicroChartType.Bullet
        Me.MicroChart13.Name = "MicroChart13"
        Me.MicroChart13.Text = "MicroChartItem10"
        Me.MicroChart13.TextPosition = CType(1, DevComponents.DotNetBar.eMicroChartTextPosition)
        '
        'ButtonItem98
        '
        Me.ButtonItem98.BeginGroup = True
        Me.ButtonItem98.Image = CType(resources.GetObject("ButtonItem98.Image"), System.Drawing.Image)
        Me.ButtonItem98.Name = "ButtonItem98"
        Me.ButtonItem98.Text = "This PC..."
        '
        'LabelItem1
        '
        Me.LabelItem1.BeginGroup = True
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Width = 2
        '
        'ButtonItem17
        '
        Me.ButtonItem17.AutoExpandOnClick = True
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.CanCustomize = False
        Me.ButtonItem17.Image = CType(resources.GetObject("ButtonItem17.Image"), System.Drawing.Image)
        Me.ButtonItem17.ImagePaddingHorizontal = 7
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.PopupAnimation = CType(0, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem17.ShowSubItems = False
        Me.ButtonItem17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem119, Me.ButtonItem116, Me.ButtonItem120, Me.ButtonItem30, Me.ButtonItem137, Me.ButtonItem131, Me.ButtonItem175, Me.ButtonItem135, Me.ButtonItem100, Me.ButtonItem122})
        Me.ButtonItem17.Text = " Setup"
        '
        'ButtonItem119
        '
        Me.ButtonItem119.BeginGroup = True
        Me.ButtonItem119.Image = CType(resources.GetObject("ButtonItem119.Image"), System.Drawing.Image)
        Me.ButtonItem119.Name = "ButtonItem119"
        Me.ButtonItem119.Text = "Administrator Lock / Kiosk Mode"
        '
        'ButtonItem116
        '
        Me.ButtonItem116.Image = CType(resources.GetObject("ButtonItem116.Image"), System.Drawing.Image)
        Me.ButtonItem116.Name = "ButtonItem116"
        Me.ButtonItem116.Text = "Unlock"
        Me.ButtonItem116.Visible = False
        '
        'ButtonItem120
        '
        Me.ButtonItem120.Image = CType(resources.GetObject("ButtonItem120.Image"), System.Drawing.Image)
        Me.ButtonItem120.Name = "ButtonItem120"
        Me.ButtonItem120.Text = "Set Administrator Password..."
        '
        'ButtonItem30
        '
        Me.ButtonItem30.BeginGroup = True
        Me.ButtonItem30.Image = CType(resources.GetObject("ButtonItem30.Image"), System.Drawing.Image)
        Me.ButtonItem30.Name = "ButtonItem30"
        Me.ButtonItem30.Text = "Set Background Image..."
        '
        'ButtonItem137
        '
        Me.ButtonItem137.BeginGroup = True
        Me.ButtonItem137.Image = CType(resources.GetObject("ButtonItem137.Image"), System.Drawing.Image)
        Me.ButtonItem137.Name = "ButtonItem137"
        Me.ButtonItem137.Text = "Toolbar Text Color..."
        '
        'ButtonItem131
        '
        Me.ButtonItem131.Image = CType(resources.GetObject("ButtonItem131.Image"), System.Drawing.Image)
        Me.ButtonItem131.Name = "ButtonItem131"
        Me.ButtonItem131.Text = "Toolbar Color..."
        '
        'ButtonItem175
        '
        Me.ButtonItem175.BeginGroup = True
        Me.ButtonItem175.Image = CType(resources.GetObject("ButtonItem175.Image"), System.Drawing.Image)
        Me.ButtonItem175.Name = "ButtonItem175"
        Me.ButtonItem175.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem133, Me.ButtonItem132, Me.ButtonItem176, Me.ButtonItem136})
        Me.ButtonItem175.Text = "Default Colors"
        '
        'ButtonItem133
        '
        Me.ButtonItem133.Image = CType(resources.GetObject("ButtonItem133.Image"), System.Drawing.Image)
        Me.ButtonItem133.Name = "ButtonItem133"
        Me.ButtonItem133.Text = "Default Button Text Color..."
        '
        'ButtonItem132
        '
        Me.ButtonItem132.Image = CType(resources.GetObject("ButtonItem132.Image"), System.Drawing.Image)
        Me.ButtonItem132.Name = "ButtonItem132"
        Me.ButtonItem132.Text = "Default Button Color..."
        '
        'ButtonItem176
        '
        Me.ButtonItem176.Image = CType(resources.GetObject("ButtonItem176.Image"), System.Drawing.Image)
        Me.ButtonItem176.Name = "ButtonItem176"
        Me.ButtonItem176.Text = "Default Page Background Color"
        '
        'ButtonItem136
        '
        Me.ButtonItem136.BeginGroup = True
        Me.ButtonItem136.Image = CType(resources.GetObject("ButtonItem136.Image"), System.Drawing.Image)
        Me.ButtonItem136.Name = "ButtonItem136"
        Me.ButtonItem136.Text = "Restore Default Colors"
        '
        'ButtonItem135
        '
        Me.ButtonItem135.BeginGroup = True
        Me.ButtonItem135.Image = CType(resources.GetObject("ButtonItem135.Image"), System.Drawing.Image)
        Me.ButtonItem135.Name = "ButtonItem135"
        Me.ButtonItem135.Text = "Menu Font..."
        '
        'ButtonItem100
        '
        Me.ButtonItem100.BeginGroup = True
        Me.ButtonItem100.Image = CType(resources.GetObject("ButtonItem100.Image"), System.Drawing.Image)
        Me.ButtonItem100.Name = "ButtonItem100"
        Me.ButtonItem100.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.ButtonItem100.Text = "Preferences..."
        '
        'ButtonItem122
        '
        Me.ButtonItem122.BeginGroup = True
        Me.ButtonItem122.Image = CType(resources.GetObject("ButtonItem122.Image"), System.Drawing.Image)
        Me.ButtonItem122.Name = "ButtonItem122"
        Me.ButtonItem122.Text = "Rebuild Menu Cache"
        Me.ButtonItem122.Visible = False
        '
        'ButtonItem20
        '
        Me.ButtonItem20.AutoExpandOnClick = True
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.CanCustomize = False
        Me.ButtonItem20.Image = CType(resources.GetObject("ButtonItem20.Image"), System.Drawing.Image)
        Me.ButtonItem20.ImagePaddingHorizontal = 7
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.PopupAnimation = CType(0, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem20.ShowSubItems = False
        Me.ButtonItem20.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem29, Me.ButtonItem117, Me.ButtonItem113, Me.ButtonItem112, Me.ButtonItem31})
        Me.ButtonItem20.Text = " Help"
        '
        'ButtonItem29
        '
        Me.ButtonItem29.Image = CType(resources.GetObject("ButtonItem29.Image"), System.Drawing.Image)
        Me.ButtonItem29.Name = "ButtonItem29"
        Me.ButtonItem29.Text = "Check for Update..."
        '
        'ButtonItem117
        '
        Me.ButtonItem117.BeginGroup = True
        Me.ButtonItem117.Image = CType(resources.GetObject("ButtonItem117.Image"), System.Drawing.Image)
        Me.ButtonItem117.Name = "ButtonItem117"
        Me.ButtonItem117.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlShiftH)
        Me.ButtonItem117.Text = "EasyDesktop Help..."
        '
        'ButtonItem113
        '
        Me.ButtonItem113.BeginGroup = True
        Me.ButtonItem113.Image = CType(resources.GetObject("ButtonItem113.Image"), System.Drawing.Image)
        Me.ButtonItem113.Name = "ButtonItem113"
        Me.ButtonItem113.Text = "Backup EasyDesktop..."
        '
        'ButtonItem112
        '
        Me.ButtonItem112.Image = CType(resources.GetObject("ButtonItem112.Image"), System.Drawing.Image)
        Me.ButtonItem112.Name = "ButtonItem112"
        Me.ButtonItem112.Text = "Restore EasyDesktop..."
        '
        'ButtonItem31
        '
        Me.ButtonItem31.BeginGroup = True
        Me.ButtonItem31.Image = CType(resources.GetObject("ButtonItem31.Image"), System.Drawing.Image)
        Me.ButtonItem31.Name = "ButtonItem31"
        Me.ButtonItem31.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.ButtonItem31.Text = "About EasyDesktop..."
        '
        'LabelItem4
        '
        Me.LabelItem4.BeginGroup = True
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Width = 2
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.CanCustomize = False
        Me.ButtonItem16.Image = CType(resources.GetObject("ButtonItem16.Image"), System.Drawing.Image)
        Me.ButtonItem16.ImagePaddingHorizontal = 7
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.Text = " Mail"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.CanCustomize = False
        Me.ButtonItem15.Image = CType(resources.GetObject("ButtonItem15.Image"), System.Drawing.Image)
        Me.ButtonItem15.ImagePaddingHorizontal = 7
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.Text = " Web"
        '
        'LabelItem2
        '
        Me.LabelItem2.BeginGroup = True
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Width = 2
        '
        'ButtonItem18
        '
        Me.ButtonItem18.AutoExpandOnClick = True
        Me.ButtonItem18.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem18.CanCustomize = False
        Me.ButtonItem18.Image = CType(resources.GetObject("ButtonItem18.Image"), System.Drawing.Image)
        Me.ButtonItem18.ImagePaddingHorizontal = 7
        Me.ButtonItem18.Name = "ButtonItem18"
        Me.ButtonItem18.PopupAnimation = CType(0, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem18.ShowSubItems = False
        Me.ButtonItem18.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem101, Me.ButtonItem102, Me.ButtonItem103, Me.ButtonItem104, Me.ButtonItem105, Me.ButtonItem106, Me.ButtonItem107, Me.ButtonItem108, Me.ButtonItem109, Me.ButtonMenu10, Me.ButtonMenu11, Me.ButtonMenu12, Me.ButtonMenu13, Me.ButtonMenu14, Me.ButtonMenu15, Me.ButtonMenu16, Me.ButtonMenu17, Me.ButtonMenu18, Me.ButtonItem134})
        Me.ButtonItem18.Text = " Page"
        '
        'ButtonItem101
        '
        Me.ButtonItem101.Image = CType(resources.GetObject("ButtonItem101.Image"), System.Drawing.Image)
        Me.ButtonItem101.Name = "ButtonItem101"
        Me.ButtonItem101.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.ButtonItem101.Text = "ButtonItem101"
        '
        'ButtonItem102
        '
        Me.ButtonItem102.Image = CType(resources.GetObject("ButtonItem102.Image"), System.Drawing.Image)
        Me.ButtonItem102.Name = "ButtonItem102"
        Me.ButtonItem102.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.ButtonItem102.Text = "ButtonItem102"
        '
        'ButtonItem103
        '
        Me.ButtonItem103.Image = CType(resources.GetObject("ButtonItem103.Image"), System.Drawing.Image)
        Me.ButtonItem103.Name = "ButtonItem103"
        Me.ButtonItem103.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F3)
        Me.ButtonItem103.Text = "ButtonItem103"
        '
        'ButtonItem104
        '
        Me.ButtonItem104.Image = CType(resources.GetObject("ButtonItem104.Image"), System.Drawing.Image)
        Me.ButtonItem104.Name = "ButtonItem104"
        Me.ButtonItem104.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F4)
        Me.ButtonItem104.Text = "ButtonItem104"
        '
        'ButtonItem105
        '
        Me.ButtonItem105.Image = CType(resources.GetObject("ButtonItem105.Image"), System.Drawing.Image)
        Me.ButtonItem105.Name = "ButtonItem105"
        Me.ButtonItem105.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F5)
        Me.ButtonItem105.Text = "ButtonItem105"
        '
        'ButtonItem106
        '
        Me.ButtonItem106.Image = CType(resources.GetObject("ButtonItem106.Image"), System.Drawing.Image)
        Me.ButtonItem106.Name = "ButtonItem106"
        Me.ButtonItem106.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F6)
        Me.ButtonItem106.Text = "ButtonItem106"
        '
        'ButtonItem107
        '
        Me.ButtonItem107.Image = CType(resources.GetObject("ButtonItem107.Image"), System.Drawing.Image)
        Me.ButtonItem107.Name = "ButtonItem107"
        Me.ButtonItem107.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F7)
        Me.ButtonItem107.Text = "ButtonItem107"
        '
        'ButtonItem108
        '
        Me.ButtonItem108.Image = CType(resources.GetObject("ButtonItem108.Image"), System.Drawing.Image)
        Me.ButtonItem108.Name = "ButtonItem108"
        Me.ButtonItem108.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F8)
        Me.ButtonItem108.Text = "ButtonItem108"
        '
        'ButtonItem109
        '
        Me.ButtonItem109.Image = CType(resources.GetObject("ButtonItem109.Image"), System.Drawing.Image)
        Me.ButtonItem109.Name = "ButtonItem109"
        Me.ButtonItem109.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F9)
        Me.ButtonItem109.Text = "ButtonItem109"
        '
        'ButtonMenu10
        '
        Me.ButtonMenu10.Image = CType(resources.GetObject("ButtonMenu10.Image"), System.Drawing.Image)
        Me.ButtonMenu10.Name = "ButtonMenu10"
        Me.ButtonMenu10.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F10)
        Me.ButtonMenu10.Text = "ButtonItem130"
        '
        'ButtonMenu11
        '
        Me.ButtonMenu11.Image = CType(resources.GetObject("ButtonMenu11.Image"), System.Drawing.Image)
        Me.ButtonMenu11.Name = "ButtonMenu11"
        Me.ButtonMenu11.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF1)
        Me.ButtonMenu11.Text = "ButtonItem131"
        '
        'ButtonMenu12
        '
        Me.ButtonMenu12.Image = CType(resources.GetObject("ButtonMenu12.Image"), System.Drawing.Image)
        Me.ButtonMenu12.Name = "ButtonMenu12"
        Me.ButtonMenu12.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF2)
        Me.ButtonMenu12.Text = "ButtonItem132"
        '
        'ButtonMenu13
        '
        Me.ButtonMenu13.Image = CType(resources.GetObject("ButtonMenu13.Image"), System.Drawing.Image)
        Me.ButtonMenu13.Name = "ButtonMenu13"
        Me.ButtonMenu13.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF3)
        Me.ButtonMenu13.Text = "ButtonItem133"
        '
        'ButtonMenu14
        '
        Me.ButtonMenu14.Image = CType(resources.GetObject("ButtonMenu14.Image"), System.Drawing.Image)
        Me.ButtonMenu14.Name = "ButtonMenu14"
        Me.ButtonMenu14.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF4)
        Me.ButtonMenu14.Text = "ButtonItem134"
        '
        'ButtonMenu15
        '
        Me.ButtonMenu15.Image = CType(resources.GetObject("ButtonMenu15.Image"), System.Drawing.Image)
        Me.ButtonMenu15.Name = "ButtonMenu15"
        Me.ButtonMenu15.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF5)
        Me.ButtonMenu15.Text = "ButtonItem135"
        '
        'ButtonMenu16
        '
        Me.ButtonMenu16.Image = CType(resources.GetObject("ButtonMenu16.Image"), System.Drawing.Image)
        Me.ButtonMenu16.Name = "ButtonMenu16"
        Me.ButtonMenu16.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF6)
        Me.ButtonMenu16.Text = "ButtonItem136"
        '
        'ButtonMenu17
        '
        Me.ButtonMenu17.Image = CType(resources.GetObject("ButtonMenu17.Image"), System.Drawing.Image)
        Me.ButtonMenu17.Name = "ButtonMenu17"
        Me.ButtonMenu17.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF7)
        Me.ButtonMenu17.Text = "ButtonItem137"
        '
        'ButtonMenu18
        '
        Me.ButtonMenu18.Image = CType(resources.GetObject("ButtonMenu18.Image"), System.Drawing.Image)
        Me.ButtonMenu18.Name = "ButtonMenu18"
        Me.ButtonMenu18.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlF8)
        Me.ButtonMenu18.Text = "ButtonItem138"
        '
        'ButtonItem134
        '
        Me.ButtonItem134.BeginGroup = True
        Me.ButtonItem134.Image = CType(resources.GetObject("ButtonItem134.Image"), System.Drawing.Image)
        Me.ButtonItem134.Name = "ButtonItem134"
        Me.ButtonItem134.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem34, Me.ButtonItem33, Me.ButtonItem139, Me.ButtonItem138, Me.ButtonItem110, Me.ButtonItem174, Me.ButtonItem111})
        Me.ButtonItem134.Text = "Page Options"
        '
        'ButtonItem34
        '
        Me.ButtonItem34.Image = CType(resources.GetObject("ButtonItem34.Image"), System.Drawing.Image)
        Me.ButtonItem34.Name = "ButtonItem34"
        Me.ButtonItem34.Text = "Page Name..."
        '
        'ButtonItem33
        '
        Me.ButtonItem33.Image = CType(resources.GetObject("ButtonItem33.Image"), System.Drawing.Image)
        Me.ButtonItem33.Name = "ButtonItem33"
        Me.ButtonItem33.Text = "Page Password..."
        '
        'ButtonItem139
        '
        Me.ButtonItem139.Image = CType(resources.GetObject("ButtonItem139.Image"), System.Drawing.Image)
        Me.ButtonItem139.Name = "ButtonItem139"
        Me.ButtonItem139.Text = "Background Color..."
        '
        'ButtonItem138
        '
        Me.ButtonItem138.BeginGroup = True
        Me.ButtonItem138.Image = CType(resources.GetObject("ButtonItem138.Image"), System.Drawing.Image)
        Me.ButtonItem138.Name = "ButtonItem138"
        Me.ButtonItem138.Text = "Swap Page..."
        '
        'ButtonItem110
        '
        Me.ButtonItem110.BeginGroup = True
        Me.ButtonItem110.Image = CType(resources.GetObject("ButtonItem110.Image"), System.Drawing.Image)
        Me.ButtonItem110.Name = "ButtonItem110"
        Me.ButtonItem110.Text = "Set Buttons to Default Colors"
        '
        'ButtonItem174
        '
        Me.ButtonItem174.Image = CType(resources.GetObject("ButtonItem174.Image"), System.Drawing.Image)
        Me.ButtonItem174.Name = "ButtonItem174"
        Me.ButtonItem174.Text = "Default Background Color"
        '
        'ButtonItem111
        '
        Me.ButtonItem111.BeginGroup = True
        Me.ButtonItem111.Image = CType(resources.GetObject("ButtonItem111.Image"), System.Drawing.Image)
        Me.ButtonItem111.Name = "ButtonItem111"
        Me.ButtonItem111.Text = "Clear Page"
        '
        'LabelItem6
        '
        Me.LabelItem6.Font = New System.Drawing.Font("Segoe Print", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.PaddingLeft = 10
        Me.LabelItem6.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LabelItem6.Visible = False
        '
        'ButtonItem19
        '
        Me.ButtonItem19.CanCustomize = False
        Me.ButtonItem19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem19.HotTrackingStyle = CType(2, DevComponents.DotNetBar.eHotTrackingStyle)
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem19.Name = "ButtonItem19"
        '
        'Bar2
        '
        Me.Bar2.AccessibleDescription = "Bar2 (Bar2)"
        Me.Bar2.AccessibleName = "Bar2"
        Me.Bar2.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.Bar2.AntiAlias = True
        Me.Bar2.BarType = CType(2, DevComponents.DotNetBar.eBarType)
        Me.Bar2.CanAutoHide = False
        Me.Bar2.CanCustomize = False
        Me.Bar2.CanDockBottom = False
        Me.Bar2.CanDockLeft = False
        Me.Bar2.CanDockRight = False
        Me.Bar2.CanDockTab = False
        Me.Bar2.CanDockTop = False
        Me.Bar2.CanMove = False
        Me.Bar2.CanReorderTabs = False
        Me.Bar2.CanUndock = False
        Me.Bar2.ColorScheme.PredefinedColorScheme = CType(3, DevComponents.DotNetBar.ePredefinedColorScheme)
        Me.Bar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar2.DoubleClickBehavior = CType(0, DevComponents.DotNetBar.eDoubleClickBarBehavior)
        Me.Bar2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Bar2.IsMaximized = False
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem5, Me.ButtonItem114, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7, Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11, Me.ButtonItem12, Me.ButtonPage10, Me.ButtonPage11, Me.ButtonPage12, Me.ButtonPage13, Me.ButtonPage14, Me.ButtonPage15, Me.ButtonPage16, Me.ButtonPage17, Me.ButtonPage18, Me.ButtonItem115})
        Me.Bar2.ItemSpacing = -2
        Me.Bar2.Location = New System.Drawing.Point(0, 750)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.PaddingBottom = 2
        Me.Bar2.PaddingLeft = 9
        Me.Bar2.PaddingRight = 10
        Me.Bar2.PaddingTop = 2
        Me.Bar2.RoundCorners = False
        Me.Bar2.SaveLayoutChanges = False
        Me.Bar2.Size = New System.Drawing.Size(1235, 34)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = CType(2, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Bar2.TabIndex = 1
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Bar2"
        '
        'LabelItem5
        '
        Me.LabelItem5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem5.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Center
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.PaddingLeft = 5
        Me.LabelItem5.PaddingRight = 5
        Me.LabelItem5.Stretch = True
        '
        'ButtonItem114
        '
        Me.ButtonItem114.Image = CType(resources.GetObject("ButtonItem114.Image"), System.Drawing.Image)
        Me.ButtonItem114.Name = "ButtonItem114"
        Me.ButtonItem114.Text = "ButtonItem114"
        Me.ButtonItem114.Tooltip = "Previous Page"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.Image = CType(resources.GetObject("ButtonItem4.Image"), System.Drawing.Image)
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "ButtonItem4"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "ButtonItem4"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Image = CType(resources.GetObject("ButtonItem6.Image"), System.Drawing.Image)
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "ButtonItem4"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.Image = CType(resources.GetObject("ButtonItem7.Image"), System.Drawing.Image)
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "4"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.Image = CType(resources.GetObject("ButtonItem8.Image"), System.Drawing.Image)
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "ButtonItem4"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Image = CType(resources.GetObject("ButtonItem9.Image"), System.Drawing.Image)
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "ButtonItem4"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Image = CType(resources.GetObject("ButtonItem10.Image"), System.Drawing.Image)
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "ButtonItem4"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.Image = CType(resources.GetObject("ButtonItem11.Image"), System.Drawing.Image)
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "ButtonItem4"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.Image = CType(resources.GetObject("ButtonItem12.Image"), System.Drawing.Image)
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "ButtonItem4"
        '
        'ButtonPage10
        '
        Me.ButtonPage10.Image = CType(resources.GetObject("ButtonPage10.Image"), System.Drawing.Image)
        Me.ButtonPage10.Name = "ButtonPage10"
        Me.ButtonPage10.Text = "10"
        '
        'ButtonPage11
        '
        Me.ButtonPage11.Image = CType(resources.GetObject("ButtonPage11.Image"), System.Drawing.Image)
        Me.ButtonPage11.Name = "ButtonPage11"
        Me.ButtonPage11.Text = "11"
        '
        'ButtonPage12
        '
        Me.ButtonPage12.Image = CType(resources.GetObject("ButtonPage12.Image"), System.Drawing.Image)
        Me.ButtonPage12.Name = "ButtonPage12"
        Me.ButtonPage12.Text = "12"
        '
        'ButtonPage13
        '
        Me.ButtonPage13.Image = CType(resources.GetObject("ButtonPage13.Image"), System.Drawing.Image)
        Me.ButtonPage13.Name = "ButtonPage13"
        Me.ButtonPage13.Text = "13"
        '
        'ButtonPage14
        '
        Me.ButtonPage14.Image = CType(resources.GetObject("ButtonPage14.Image"), System.Drawing.Image)
        Me.ButtonPage14.Name = "ButtonPage14"
        Me.ButtonPage14.Text = "14"
        '
        'ButtonPage15
        '
        Me.ButtonPage15.Image = CType(resources.GetObject("ButtonPage15.Image"), System.Drawing.Image)
        Me.ButtonPage15.Name = "ButtonPage15"
        Me.ButtonPage15.Text = "15"
        '
        'ButtonPage16
        '
        Me.ButtonPage16.Image = CType(resources.GetObject("ButtonPage16.Image"), System.Drawing.Image)
        Me.ButtonPage16.Name = "ButtonPage16"
        Me.ButtonPage16.Text = "16"
        '
        'ButtonPage17
        '
        Me.ButtonPage17.Image = CType(resources.GetObject("ButtonPage17.Image"), System.Drawing.Image)
        Me.ButtonPage17.Name = "ButtonPage17"
        Me.ButtonPage17.Text = "17"
        '
        'ButtonPage18
        '
        Me.ButtonPage18.Image = CType(resources.GetObject("ButtonPage18.Image"), System.Drawing.Image)
        Me.ButtonPage18.Name = "ButtonPage18"
        Me.ButtonPage18.Text = "18"
        '
        'ButtonItem115
        '
        Me.ButtonItem115.Image = CType(resources.GetObject("ButtonItem115.Image"), System.Drawing.Image)
        Me.ButtonItem115.Name = "ButtonItem115"
        Me.ButtonItem115.Text = "ButtonItem115"
        Me.ButtonItem115.Tooltip = "Next Page"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.EditButtonToolStripMenuItem, Me.ToolStripSeparator1, Me.TextColorToolStripMenuItem, Me.ButtonColorToolStripMenuItem, Me.SetToDefaultColorsToolStripMenuItem, Me.HideButtonItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem3, Me.ToolStripSeparator2, Me.InsertButtonToolStripMenuItem, Me.AlphabetizeMenuItem20, Me.ClearDeleteButtonToolStripMenuItem, Me.ToolStripSeparator3, Me.FilePropertiesToolStripMenuItem, Me.ToolStripSeparator4, Me.CancelToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowItemToolTips = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 400)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 30)
        Me.ToolStripMenuItem1.Text = "Cancel"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(187, 6)
        '
        'EditButtonToolStripMenuItem
        '
        Me.EditButtonToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditButtonToolStripMenuItem.Image = CType(resources.GetObject("EditButtonToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditButtonToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EditButtonToolStripMenuItem.Name = "EditButtonToolStripMenuItem"
        Me.EditButtonToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.EditButtonToolStripMenuItem.Text = "Edit Button..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(187, 6)
        '
        'TextColorToolStripMenuItem
        '
        Me.TextColorToolStripMenuItem.Image = CType(resources.GetObject("TextColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TextColorToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TextColorToolStripMenuItem.Name = "TextColorToolStripMenuItem"
        Me.TextColorToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.TextColorToolStripMenuItem.Text = "Text Color..."
        '
        'ButtonColorToolStripMenuItem
        '
        Me.ButtonColorToolStripMenuItem.Image = CType(resources.GetObject("ButtonColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ButtonColorToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ButtonColorToolStripMenuItem.Name = "ButtonColorToolStripMenuItem"
        Me.ButtonColorToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.ButtonColorToolStripMenuItem.Text = "Button Color..."
        '
        'SetToDefaultColorsToolStripMenuItem
        '
        Me.SetToDefaultColorsToolStripMenuItem.Image = CType(resources.GetObject("SetToDefaultColorsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetToDefaultColorsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SetToDefaultColorsToolStripMenuItem.Name = "SetToDefaultColorsToolStripMenuItem"
        Me.SetToDefaultColorsToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.SetToDefaultColorsToolStripMenuItem.Text = "Set to Default Colors"
        '
    End Sub

End Class
