Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    '''<summary>
    '''Methode zur Designerunterstützung - Der Inhalt der Methode darf
    '''nicht mit dem Code-Editor geändert werden.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.button43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button43.Location = New System.Drawing.Point(621, 165)
        Me.button43.Margin = New System.Windows.Forms.Padding(5)
        Me.button43.Name = "button43"
        Me.button43.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button43.Size = New System.Drawing.Size(298, 15)
        Me.button43.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button43.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button43.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button43.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button43.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button43.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button43.Style.CornerDiameter = 5
        Me.button43.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button43.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button43.Style.GradientAngle = 90
        Me.button43.TabIndex = 26
        '
        'button25
        '
        Me.button25.AllowDrop = True
        Me.button25.CanvasColor = System.Drawing.SystemColors.Control
        Me.button25.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button25.DisabledBackColor = System.Drawing.Color.Empty
        Me.button25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button25.Location = New System.Drawing.Point(313, 165)
        Me.button25.Margin = New System.Windows.Forms.Padding(5)
        Me.button25.Name = "button25"
        Me.button25.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button25.Size = New System.Drawing.Size(298, 15)
        Me.button25.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button25.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button25.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button25.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button25.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button25.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button25.Style.CornerDiameter = 5
        Me.button25.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button25.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button25.Style.GradientAngle = 90
        Me.button25.TabIndex = 25
        '
        'button7
        '
        Me.button7.AllowDrop = True
        Me.button7.CanvasColor = System.Drawing.SystemColors.Control
        Me.button7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button7.DisabledBackColor = System.Drawing.Color.Empty
        Me.button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button7.Location = New System.Drawing.Point(5, 165)
        Me.button7.Margin = New System.Windows.Forms.Padding(5)
        Me.button7.Name = "button7"
        Me.button7.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button7.Size = New System.Drawing.Size(298, 15)
        Me.button7.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button7.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button7.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button7.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button7.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button7.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button7.Style.CornerDiameter = 5
        Me.button7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button7.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button7.Style.GradientAngle = 90
        Me.button7.TabIndex = 24
        '
        'button60
        '
        Me.button60.AllowDrop = True
        Me.button60.CanvasColor = System.Drawing.SystemColors.Control
        Me.button60.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button60.DisabledBackColor = System.Drawing.Color.Empty
        Me.button60.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button60.Location = New System.Drawing.Point(929, 140)
        Me.button60.Margin = New System.Windows.Forms.Padding(5)
        Me.button60.Name = "button60"
        Me.button60.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button60.Size = New System.Drawing.Size(301, 15)
        Me.button60.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button60.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button60.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button60.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button60.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button60.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button60.Style.CornerDiameter = 5
        Me.button60.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button60.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button60.Style.GradientAngle = 90
        Me.button60.TabIndex = 23
        '
        'button42
        '
        Me.button42.AllowDrop = True
        Me.button42.CanvasColor = System.Drawing.SystemColors.Control
        Me.button42.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button42.DisabledBackColor = System.Drawing.Color.Empty
        Me.button42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button42.Location = New System.Drawing.Point(621, 140)
        Me.button42.Margin = New System.Windows.Forms.Padding(5)
        Me.button42.Name = "button42"
        Me.button42.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button42.Size = New System.Drawing.Size(298, 15)
        Me.button42.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button42.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button42.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button42.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button42.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button42.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button42.Style.CornerDiameter = 5
        Me.button42.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button42.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button42.Style.GradientAngle = 90
        Me.button42.TabIndex = 22
        '
        'button24
        '
        Me.button24.AllowDrop = True
        Me.button24.CanvasColor = System.Drawing.SystemColors.Control
        Me.button24.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button24.DisabledBackColor = System.Drawing.Color.Empty
        Me.button24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button24.Location = New System.Drawing.Point(313, 140)
        Me.button24.Margin = New System.Windows.Forms.Padding(5)
        Me.button24.Name = "button24"
        Me.button24.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button24.Size = New System.Drawing.Size(298, 15)
        Me.button24.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button24.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button24.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button24.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button24.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button24.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button24.Style.CornerDiameter = 5
        Me.button24.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button24.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button24.Style.GradientAngle = 90
        Me.button24.TabIndex = 21
        '
        'button6
        '
        Me.button6.AllowDrop = True
        Me.button6.CanvasColor = System.Drawing.SystemColors.Control
        Me.button6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button6.DisabledBackColor = System.Drawing.Color.Empty
        Me.button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button6.Location = New System.Drawing.Point(5, 140)
        Me.button6.Margin = New System.Windows.Forms.Padding(5)
        Me.button6.Name = "button6"
        Me.button6.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button6.Size = New System.Drawing.Size(298, 15)
        Me.button6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button6.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button6.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button6.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button6.Style.CornerDiameter = 5
        Me.button6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button6.Style.GradientAngle = 90
        Me.button6.TabIndex = 20
        '
        'button59
        '
        Me.button59.AllowDrop = True
        Me.button59.CanvasColor = System.Drawing.SystemColors.Control
        Me.button59.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button59.DisabledBackColor = System.Drawing.Color.Empty
        Me.button59.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button59.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button59.Location = New System.Drawing.Point(929, 115)
        Me.button59.Margin = New System.Windows.Forms.Padding(5)
        Me.button59.Name = "button59"
        Me.button59.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button59.Size = New System.Drawing.Size(301, 15)
        Me.button59.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button59.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button59.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button59.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button59.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button59.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button59.Style.CornerDiameter = 5
        Me.button59.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button59.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button59.Style.GradientAngle = 90
        Me.button59.TabIndex = 19
        '
        'button41
        '
        Me.button41.AllowDrop = True
        Me.button41.CanvasColor = System.Drawing.SystemColors.Control
        Me.button41.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button41.DisabledBackColor = System.Drawing.Color.Empty
        Me.button41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button41.Location = New System.Drawing.Point(621, 115)
        Me.button41.Margin = New System.Windows.Forms.Padding(5)
        Me.button41.Name = "button41"
        Me.button41.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button41.Size = New System.Drawing.Size(298, 15)
        Me.button41.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button41.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button41.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button41.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button41.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button41.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button41.Style.CornerDiameter = 5
        Me.button41.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button41.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button41.Style.GradientAngle = 90
        Me.button41.TabIndex = 18
        '
        'button23
        '
        Me.button23.AllowDrop = True
        Me.button23.CanvasColor = System.Drawing.SystemColors.Control
        Me.button23.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button23.DisabledBackColor = System.Drawing.Color.Empty
        Me.button23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button23.Location = New System.Drawing.Point(313, 115)
        Me.button23.Margin = New System.Windows.Forms.Padding(5)
        Me.button23.Name = "button23"
        Me.button23.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button23.Size = New System.Drawing.Size(298, 15)
        Me.button23.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button23.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button23.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button23.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button23.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button23.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button23.Style.CornerDiameter = 5
        Me.button23.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button23.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button23.Style.GradientAngle = 90
        Me.button23.TabIndex = 17
        '
        'button5
        '
        Me.button5.AllowDrop = True
        Me.button5.CanvasColor = System.Drawing.SystemColors.Control
        Me.button5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button5.DisabledBackColor = System.Drawing.Color.Empty
        Me.button5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button5.Location = New System.Drawing.Point(5, 115)
        Me.button5.Margin = New System.Windows.Forms.Padding(5)
        Me.button5.Name = "button5"
        Me.button5.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button5.Size = New System.Drawing.Size(298, 15)
        Me.button5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button5.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button5.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button5.Style.CornerDiameter = 5
        Me.button5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button5.Style.GradientAngle = 90
        Me.button5.TabIndex = 16
        '
        'button58
        '
        Me.button58.AllowDrop = True
        Me.button58.CanvasColor = System.Drawing.SystemColors.Control
        Me.button58.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button58.DisabledBackColor = System.Drawing.Color.Empty
        Me.button58.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button58.Location = New System.Drawing.Point(929, 90)
        Me.button58.Margin = New System.Windows.Forms.Padding(5)
        Me.button58.Name = "button58"
        Me.button58.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button58.Size = New System.Drawing.Size(301, 15)
        Me.button58.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button58.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button58.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button58.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button58.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button58.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button58.Style.CornerDiameter = 5
        Me.button58.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button58.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button58.Style.GradientAngle = 90
        Me.button58.TabIndex = 15
        '
        'button40
        '
        Me.button40.AllowDrop = True
        Me.button40.CanvasColor = System.Drawing.SystemColors.Control
        Me.button40.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button40.DisabledBackColor = System.Drawing.Color.Empty
        Me.button40.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button40.Location = New System.Drawing.Point(621, 90)
        Me.button40.Margin = New System.Windows.Forms.Padding(5)
        Me.button40.Name = "button40"
        Me.button40.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button40.Size = New System.Drawing.Size(298, 15)
        Me.button40.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button40.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button40.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button40.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button40.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button40.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button40.Style.CornerDiameter = 5
        Me.button40.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button40.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button40.Style.GradientAngle = 90
        Me.button40.TabIndex = 14
        '
        'button22
        '
        Me.button22.AllowDrop = True
        Me.button22.CanvasColor = System.Drawing.SystemColors.Control
        Me.button22.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button22.DisabledBackColor = System.Drawing.Color.Empty
        Me.button22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button22.Location = New System.Drawing.Point(313, 90)
        Me.button22.Margin = New System.Windows.Forms.Padding(5)
        Me.button22.Name = "button22"
        Me.button22.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button22.Size = New System.Drawing.Size(298, 15)
        Me.button22.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button22.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button22.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button22.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button22.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button22.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button22.Style.CornerDiameter = 5
        Me.button22.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button22.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button22.Style.GradientAngle = 90
        Me.button22.TabIndex = 13
        '
        'button4
        '
        Me.button4.AllowDrop = True
        Me.button4.CanvasColor = System.Drawing.SystemColors.Control
        Me.button4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button4.DisabledBackColor = System.Drawing.Color.Empty
        Me.button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button4.Location = New System.Drawing.Point(5, 90)
        Me.button4.Margin = New System.Windows.Forms.Padding(5)
        Me.button4.Name = "button4"
        Me.button4.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button4.Size = New System.Drawing.Size(298, 15)
        Me.button4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button4.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button4.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button4.Style.CornerDiameter = 5
        Me.button4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button4.Style.GradientAngle = 90
        Me.button4.TabIndex = 12
        '
        'button57
        '
        Me.button57.AllowDrop = True
        Me.button57.CanvasColor = System.Drawing.SystemColors.Control
        Me.button57.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button57.DisabledBackColor = System.Drawing.Color.Empty
        Me.button57.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button57.Location = New System.Drawing.Point(929, 65)
        Me.button57.Margin = New System.Windows.Forms.Padding(5)
        Me.button57.Name = "button57"
        Me.button57.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button57.Size = New System.Drawing.Size(301, 15)
        Me.button57.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button57.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button57.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button57.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button57.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button57.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button57.Style.CornerDiameter = 5
        Me.button57.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button57.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button57.Style.GradientAngle = 90
        Me.button57.TabIndex = 11
        '
        'button39
        '
        Me.button39.AllowDrop = True
        Me.button39.CanvasColor = System.Drawing.SystemColors.Control
        Me.button39.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button39.DisabledBackColor = System.Drawing.Color.Empty
        Me.button39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button39.Location = New System.Drawing.Point(621, 65)
        Me.button39.Margin = New System.Windows.Forms.Padding(5)
        Me.button39.Name = "button39"
        Me.button39.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button39.Size = New System.Drawing.Size(298, 15)
        Me.button39.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button39.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button39.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button39.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button39.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button39.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button39.Style.CornerDiameter = 5
        Me.button39.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button39.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button39.Style.GradientAngle = 90
        Me.button39.TabIndex = 10
        '
        'button21
        '
        Me.button21.AllowDrop = True
        Me.button21.CanvasColor = System.Drawing.SystemColors.Control
        Me.button21.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button21.DisabledBackColor = System.Drawing.Color.Empty
        Me.button21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button21.Location = New System.Drawing.Point(313, 65)
        Me.button21.Margin = New System.Windows.Forms.Padding(5)
        Me.button21.Name = "button21"
        Me.button21.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button21.Size = New System.Drawing.Size(298, 15)
        Me.button21.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button21.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button21.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button21.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button21.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button21.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button21.Style.CornerDiameter = 5
        Me.button21.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button21.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button21.Style.GradientAngle = 90
        Me.button21.TabIndex = 9
        '
        'button3
        '
        Me.button3.AllowDrop = True
        Me.button3.CanvasColor = System.Drawing.SystemColors.Control
        Me.button3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button3.DisabledBackColor = System.Drawing.Color.Empty
        Me.button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button3.Location = New System.Drawing.Point(5, 65)
        Me.button3.Margin = New System.Windows.Forms.Padding(5)
        Me.button3.Name = "button3"
        Me.button3.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button3.Size = New System.Drawing.Size(298, 15)
        Me.button3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button3.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button3.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button3.Style.CornerDiameter = 5
        Me.button3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button3.Style.GradientAngle = 90
        Me.button3.TabIndex = 8
        '
        'button56
        '
        Me.button56.AllowDrop = True
        Me.button56.CanvasColor = System.Drawing.SystemColors.Control
        Me.button56.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button56.DisabledBackColor = System.Drawing.Color.Empty
        Me.button56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button56.Location = New System.Drawing.Point(929, 40)
        Me.button56.Margin = New System.Windows.Forms.Padding(5)
        Me.button56.Name = "button56"
        Me.button56.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button56.Size = New System.Drawing.Size(301, 15)
        Me.button56.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button56.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button56.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button56.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button56.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button56.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button56.Style.CornerDiameter = 5
        Me.button56.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button56.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button56.Style.GradientAngle = 90
        Me.button56.TabIndex = 7
        '
        'button38
        '
        Me.button38.AllowDrop = True
        Me.button38.CanvasColor = System.Drawing.SystemColors.Control
        Me.button38.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button38.DisabledBackColor = System.Drawing.Color.Empty
        Me.button38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button38.Location = New System.Drawing.Point(621, 40)
        Me.button38.Margin = New System.Windows.Forms.Padding(5)
        Me.button38.Name = "button38"
        Me.button38.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button38.Size = New System.Drawing.Size(298, 15)
        Me.button38.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button38.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button38.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button38.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button38.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button38.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button38.Style.CornerDiameter = 5
        Me.button38.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button38.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button38.Style.GradientAngle = 90
        Me.button38.TabIndex = 6
        '
        'button20
        '
        Me.button20.AllowDrop = True
        Me.button20.CanvasColor = System.Drawing.SystemColors.Control
        Me.button20.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button20.DisabledBackColor = System.Drawing.Color.Empty
        Me.button20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button20.Location = New System.Drawing.Point(313, 40)
        Me.button20.Margin = New System.Windows.Forms.Padding(5)
        Me.button20.Name = "button20"
        Me.button20.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button20.Size = New System.Drawing.Size(298, 15)
        Me.button20.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button20.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button20.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button20.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button20.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button20.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button20.Style.CornerDiameter = 5
        Me.button20.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button20.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button20.Style.GradientAngle = 90
        Me.button20.TabIndex = 5
        '
        'button2
        '
        Me.button2.AllowDrop = True
        Me.button2.CanvasColor = System.Drawing.SystemColors.ControlText
        Me.button2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button2.DisabledBackColor = System.Drawing.Color.Empty
        Me.button2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button2.Location = New System.Drawing.Point(5, 40)
        Me.button2.Margin = New System.Windows.Forms.Padding(5)
        Me.button2.Name = "button2"
        Me.button2.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button2.Size = New System.Drawing.Size(298, 15)
        Me.button2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button2.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button2.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button2.Style.CornerDiameter = 5
        Me.button2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button2.Style.GradientAngle = 90
        Me.button2.TabIndex = 4
        '
        'button55
        '
        Me.button55.AllowDrop = True
        Me.button55.CanvasColor = System.Drawing.SystemColors.Control
        Me.button55.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button55.DisabledBackColor = System.Drawing.Color.Empty
        Me.button55.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button55.Location = New System.Drawing.Point(929, 15)
        Me.button55.Margin = New System.Windows.Forms.Padding(5)
        Me.button55.Name = "button55"
        Me.button55.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button55.Size = New System.Drawing.Size(301, 15)
        Me.button55.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button55.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button55.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button55.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button55.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button55.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button55.Style.CornerDiameter = 5
        Me.button55.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button55.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button55.Style.GradientAngle = 90
        Me.button55.TabIndex = 3
        '
        'button37
        '
        Me.button37.AllowDrop = True
        Me.button37.CanvasColor = System.Drawing.SystemColors.Control
        Me.button37.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button37.DisabledBackColor = System.Drawing.Color.Empty
        Me.button37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button37.Location = New System.Drawing.Point(621, 15)
        Me.button37.Margin = New System.Windows.Forms.Padding(5)
        Me.button37.Name = "button37"
        Me.button37.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button37.Size = New System.Drawing.Size(298, 15)
        Me.button37.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button37.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button37.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button37.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button37.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button37.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button37.Style.CornerDiameter = 5
        Me.button37.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button37.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button37.Style.GradientAngle = 90
        Me.button37.TabIndex = 2
        '
        'button1
        '
        Me.button1.AllowDrop = True
        Me.button1.CanvasColor = System.Drawing.Color.Transparent
        Me.button1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.button1.DisabledBackColor = System.Drawing.Color.Empty
        Me.button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button1.Location = New System.Drawing.Point(5, 10)
        Me.button1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.button1.Name = "button1"
        Me.button1.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button1.Size = New System.Drawing.Size(298, 25)
        Me.button1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button1.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button1.Style.CornerDiameter = 5
        Me.button1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button1.Style.GradientAngle = 90
        Me.button1.TabIndex = 0
        '
        'button26
        '
        Me.button26.AllowDrop = True
        Me.button26.CanvasColor = System.Drawing.SystemColors.Control
        Me.button26.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button26.DisabledBackColor = System.Drawing.Color.Empty
        Me.button26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.button26.Location = New System.Drawing.Point(313, 190)
        Me.button26.Margin = New System.Windows.Forms.Padding(5)
        Me.button26.Name = "button26"
        Me.button26.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button26.Size = New System.Drawing.Size(298, 15)
        Me.button26.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button26.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button26.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button26.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button26.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button26.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button26.Style.CornerDiameter = 5
        Me.button26.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button26.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button26.Style.GradientAngle = 90
        Me.button26.TabIndex = 72
        '
        'button19
        '
        Me.button19.AllowDrop = True
        Me.button19.CanvasColor = System.Drawing.Color.Maroon
        Me.button19.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.button19.DisabledBackColor = System.Drawing.Color.Empty
        Me.button19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button19.Location = New System.Drawing.Point(313, 15)
        Me.button19.Margin = New System.Windows.Forms.Padding(5)
        Me.button19.Name = "button19"
        Me.button19.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button19.Size = New System.Drawing.Size(298, 15)
        Me.button19.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button19.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button19.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button19.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.button19.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.button19.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button19.Style.CornerDiameter = 5
        Me.button19.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button19.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.button19.Style.GradientAngle = 90
        Me.button19.TabIndex = 10
    End Sub

End Class
