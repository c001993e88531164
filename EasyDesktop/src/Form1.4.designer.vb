Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        
        Me.button51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button51.Location = New System.Drawing.Point(621, 365)
        Me.button51.Margin = New System.Windows.Forms.Padding(5)
        Me.button51.Name = "button51"
        Me.button51.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button51.Size = New System.Drawing.Size(298, 15)
        Me.button51.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button51.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button51.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button51.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button51.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button51.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button51.Style.CornerDiameter = 5
        Me.button51.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button51.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button51.Style.GradientAngle = 90
        Me.button51.TabIndex = 58
        '
        'button33
        '
        Me.button33.AllowDrop = True
        Me.button33.CanvasColor = System.Drawing.SystemColors.Control
        Me.button33.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button33.DisabledBackColor = System.Drawing.Color.Empty
        Me.button33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button33.Location = New System.Drawing.Point(313, 365)
        Me.button33.Margin = New System.Windows.Forms.Padding(5)
        Me.button33.Name = "button33"
        Me.button33.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button33.Size = New System.Drawing.Size(298, 15)
        Me.button33.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button33.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button33.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button33.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button33.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button33.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button33.Style.CornerDiameter = 5
        Me.button33.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button33.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button33.Style.GradientAngle = 90
        Me.button33.TabIndex = 57
        '
        'button15
        '
        Me.button15.AllowDrop = True
        Me.button15.CanvasColor = System.Drawing.SystemColors.Control
        Me.button15.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button15.DisabledBackColor = System.Drawing.Color.Empty
        Me.button15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button15.Location = New System.Drawing.Point(5, 365)
        Me.button15.Margin = New System.Windows.Forms.Padding(5)
        Me.button15.Name = "button15"
        Me.button15.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button15.Size = New System.Drawing.Size(298, 15)
        Me.button15.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button15.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button15.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button15.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button15.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button15.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button15.Style.CornerDiameter = 5
        Me.button15.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button15.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button15.Style.GradientAngle = 90
        Me.button15.TabIndex = 56
        '
        'button68
        '
        Me.button68.AllowDrop = True
        Me.button68.CanvasColor = System.Drawing.SystemColors.Control
        Me.button68.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button68.DisabledBackColor = System.Drawing.Color.Empty
        Me.button68.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button68.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button68.Location = New System.Drawing.Point(929, 340)
        Me.button68.Margin = New System.Windows.Forms.Padding(5)
        Me.button68.Name = "button68"
        Me.button68.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button68.Size = New System.Drawing.Size(301, 15)
        Me.button68.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button68.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button68.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button68.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button68.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button68.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button68.Style.CornerDiameter = 5
        Me.button68.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button68.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button68.Style.GradientAngle = 90
        Me.button68.TabIndex = 55
        '
        'button50
        '
        Me.button50.AllowDrop = True
        Me.button50.CanvasColor = System.Drawing.SystemColors.Control
        Me.button50.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button50.DisabledBackColor = System.Drawing.Color.Empty
        Me.button50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button50.Location = New System.Drawing.Point(621, 340)
        Me.button50.Margin = New System.Windows.Forms.Padding(5)
        Me.button50.Name = "button50"
        Me.button50.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button50.Size = New System.Drawing.Size(298, 15)
        Me.button50.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button50.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button50.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button50.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button50.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button50.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button50.Style.CornerDiameter = 5
        Me.button50.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button50.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button50.Style.GradientAngle = 90
        Me.button50.TabIndex = 54
        '
        'button32
        '
        Me.button32.AllowDrop = True
        Me.button32.CanvasColor = System.Drawing.SystemColors.Control
        Me.button32.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button32.DisabledBackColor = System.Drawing.Color.Empty
        Me.button32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button32.Location = New System.Drawing.Point(313, 340)
        Me.button32.Margin = New System.Windows.Forms.Padding(5)
        Me.button32.Name = "button32"
        Me.button32.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button32.Size = New System.Drawing.Size(298, 15)
        Me.button32.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button32.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button32.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button32.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button32.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button32.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button32.Style.CornerDiameter = 5
        Me.button32.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button32.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button32.Style.GradientAngle = 90
        Me.button32.TabIndex = 53
        '
        'button14
        '
        Me.button14.AllowDrop = True
        Me.button14.CanvasColor = System.Drawing.SystemColors.Control
        Me.button14.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button14.DisabledBackColor = System.Drawing.Color.Empty
        Me.button14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button14.Location = New System.Drawing.Point(5, 340)
        Me.button14.Margin = New System.Windows.Forms.Padding(5)
        Me.button14.Name = "button14"
        Me.button14.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button14.Size = New System.Drawing.Size(298, 15)
        Me.button14.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button14.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button14.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button14.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button14.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button14.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button14.Style.CornerDiameter = 5
        Me.button14.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button14.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button14.Style.GradientAngle = 90
        Me.button14.TabIndex = 52
        '
        'button67
        '
        Me.button67.AllowDrop = True
        Me.button67.CanvasColor = System.Drawing.SystemColors.Control
        Me.button67.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button67.DisabledBackColor = System.Drawing.Color.Empty
        Me.button67.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button67.Location = New System.Drawing.Point(929, 315)
        Me.button67.Margin = New System.Windows.Forms.Padding(5)
        Me.button67.Name = "button67"
        Me.button67.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button67.Size = New System.Drawing.Size(301, 15)
        Me.button67.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button67.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button67.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button67.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button67.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button67.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button67.Style.CornerDiameter = 5
        Me.button67.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button67.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button67.Style.GradientAngle = 90
        Me.button67.TabIndex = 51
        '
        'button49
        '
        Me.button49.AllowDrop = True
        Me.button49.CanvasColor = System.Drawing.SystemColors.Control
        Me.button49.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button49.DisabledBackColor = System.Drawing.Color.Empty
        Me.button49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button49.Location = New System.Drawing.Point(621, 315)
        Me.button49.Margin = New System.Windows.Forms.Padding(5)
        Me.button49.Name = "button49"
        Me.button49.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button49.Size = New System.Drawing.Size(298, 15)
        Me.button49.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button49.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button49.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button49.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button49.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button49.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button49.Style.CornerDiameter = 5
        Me.button49.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button49.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button49.Style.GradientAngle = 90
        Me.button49.TabIndex = 50
        '
        'button31
        '
        Me.button31.AllowDrop = True
        Me.button31.CanvasColor = System.Drawing.SystemColors.Control
        Me.button31.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button31.DisabledBackColor = System.Drawing.Color.Empty
        Me.button31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button31.Location = New System.Drawing.Point(313, 315)
        Me.button31.Margin = New System.Windows.Forms.Padding(5)
        Me.button31.Name = "button31"
        Me.button31.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button31.Size = New System.Drawing.Size(298, 15)
        Me.button31.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button31.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button31.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button31.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button31.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button31.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button31.Style.CornerDiameter = 5
        Me.button31.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button31.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button31.Style.GradientAngle = 90
        Me.button31.TabIndex = 49
        '
        'button13
        '
        Me.button13.AllowDrop = True
        Me.button13.CanvasColor = System.Drawing.SystemColors.Control
        Me.button13.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button13.DisabledBackColor = System.Drawing.Color.Empty
        Me.button13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button13.Location = New System.Drawing.Point(5, 315)
        Me.button13.Margin = New System.Windows.Forms.Padding(5)
        Me.button13.Name = "button13"
        Me.button13.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button13.Size = New System.Drawing.Size(298, 15)
        Me.button13.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button13.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button13.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button13.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button13.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button13.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button13.Style.CornerDiameter = 5
        Me.button13.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button13.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button13.Style.GradientAngle = 90
        Me.button13.TabIndex = 48
        '
        'button66
        '
        Me.button66.AllowDrop = True
        Me.button66.CanvasColor = System.Drawing.SystemColors.Control
        Me.button66.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button66.DisabledBackColor = System.Drawing.Color.Empty
        Me.button66.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button66.Location = New System.Drawing.Point(929, 290)
        Me.button66.Margin = New System.Windows.Forms.Padding(5)
        Me.button66.Name = "button66"
        Me.button66.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button66.Size = New System.Drawing.Size(301, 15)
        Me.button66.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button66.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button66.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button66.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button66.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button66.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button66.Style.CornerDiameter = 5
        Me.button66.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button66.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button66.Style.GradientAngle = 90
        Me.button66.TabIndex = 47
        '
        'button48
        '
        Me.button48.AllowDrop = True
        Me.button48.CanvasColor = System.Drawing.SystemColors.Control
        Me.button48.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button48.DisabledBackColor = System.Drawing.Color.Empty
        Me.button48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button48.Location = New System.Drawing.Point(621, 290)
        Me.button48.Margin = New System.Windows.Forms.Padding(5)
        Me.button48.Name = "button48"
        Me.button48.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button48.Size = New System.Drawing.Size(298, 15)
        Me.button48.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button48.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button48.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button48.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button48.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button48.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button48.Style.CornerDiameter = 5
        Me.button48.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button48.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button48.Style.GradientAngle = 90
        Me.button48.TabIndex = 46
        '
        'button30
        '
        Me.button30.AllowDrop = True
        Me.button30.CanvasColor = System.Drawing.SystemColors.Control
        Me.button30.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button30.DisabledBackColor = System.Drawing.Color.Empty
        Me.button30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button30.Location = New System.Drawing.Point(313, 290)
        Me.button30.Margin = New System.Windows.Forms.Padding(5)
        Me.button30.Name = "button30"
        Me.button30.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button30.Size = New System.Drawing.Size(298, 15)
        Me.button30.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button30.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button30.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button30.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button30.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button30.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button30.Style.CornerDiameter = 5
        Me.button30.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button30.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button30.Style.GradientAngle = 90
        Me.button30.TabIndex = 45
        '
        'button12
        '
        Me.button12.AllowDrop = True
        Me.button12.CanvasColor = System.Drawing.SystemColors.Control
        Me.button12.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button12.DisabledBackColor = System.Drawing.Color.Empty
        Me.button12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button12.Location = New System.Drawing.Point(5, 290)
        Me.button12.Margin = New System.Windows.Forms.Padding(5)
        Me.button12.Name = "button12"
        Me.button12.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button12.Size = New System.Drawing.Size(298, 15)
        Me.button12.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button12.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button12.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button12.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button12.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button12.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button12.Style.CornerDiameter = 5
        Me.button12.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button12.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button12.Style.GradientAngle = 90
        Me.button12.TabIndex = 44
        '
        'button65
        '
        Me.button65.AllowDrop = True
        Me.button65.CanvasColor = System.Drawing.SystemColors.Control
        Me.button65.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button65.DisabledBackColor = System.Drawing.Color.Empty
        Me.button65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button65.Location = New System.Drawing.Point(929, 265)
        Me.button65.Margin = New System.Windows.Forms.Padding(5)
        Me.button65.Name = "button65"
        Me.button65.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button65.Size = New System.Drawing.Size(301, 15)
        Me.button65.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button65.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button65.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button65.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button65.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button65.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button65.Style.CornerDiameter = 5
        Me.button65.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button65.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button65.Style.GradientAngle = 90
        Me.button65.TabIndex = 43
        '
        'button47
        '
        Me.button47.AllowDrop = True
        Me.button47.CanvasColor = System.Drawing.SystemColors.Control
        Me.button47.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button47.DisabledBackColor = System.Drawing.Color.Empty
        Me.button47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button47.Location = New System.Drawing.Point(621, 265)
        Me.button47.Margin = New System.Windows.Forms.Padding(5)
        Me.button47.Name = "button47"
        Me.button47.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button47.Size = New System.Drawing.Size(298, 15)
        Me.button47.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button47.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button47.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button47.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button47.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button47.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button47.Style.CornerDiameter = 5
        Me.button47.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button47.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button47.Style.GradientAngle = 90
        Me.button47.TabIndex = 42
        '
        'button29
        '
        Me.button29.AllowDrop = True
        Me.button29.CanvasColor = System.Drawing.SystemColors.Control
        Me.button29.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button29.DisabledBackColor = System.Drawing.Color.Empty
        Me.button29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button29.Location = New System.Drawing.Point(313, 265)
        Me.button29.Margin = New System.Windows.Forms.Padding(5)
        Me.button29.Name = "button29"
        Me.button29.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button29.Size = New System.Drawing.Size(298, 15)
        Me.button29.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button29.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button29.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button29.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button29.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button29.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button29.Style.CornerDiameter = 5
        Me.button29.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button29.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button29.Style.GradientAngle = 90
        Me.button29.TabIndex = 41
        '
        'button11
        '
        Me.button11.AllowDrop = True
        Me.button11.CanvasColor = System.Drawing.SystemColors.Control
        Me.button11.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button11.DisabledBackColor = System.Drawing.Color.Empty
        Me.button11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button11.Location = New System.Drawing.Point(5, 265)
        Me.button11.Margin = New System.Windows.Forms.Padding(5)
        Me.button11.Name = "button11"
        Me.button11.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button11.Size = New System.Drawing.Size(298, 15)
        Me.button11.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button11.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button11.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button11.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button11.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button11.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button11.Style.CornerDiameter = 5
        Me.button11.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button11.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button11.Style.GradientAngle = 90
        Me.button11.TabIndex = 40
        '
        'button64
        '
        Me.button64.AllowDrop = True
        Me.button64.CanvasColor = System.Drawing.SystemColors.Control
        Me.button64.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button64.DisabledBackColor = System.Drawing.Color.Empty
        Me.button64.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button64.Location = New System.Drawing.Point(929, 240)
        Me.button64.Margin = New System.Windows.Forms.Padding(5)
        Me.button64.Name = "button64"
        Me.button64.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button64.Size = New System.Drawing.Size(301, 15)
        Me.button64.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button64.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button64.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button64.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button64.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button64.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button64.Style.CornerDiameter = 5
        Me.button64.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button64.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button64.Style.GradientAngle = 90
        Me.button64.TabIndex = 39
        '
        'button46
        '
        Me.button46.AllowDrop = True
        Me.button46.CanvasColor = System.Drawing.SystemColors.Control
        Me.button46.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button46.DisabledBackColor = System.Drawing.Color.Empty
        Me.button46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button46.Location = New System.Drawing.Point(621, 240)
        Me.button46.Margin = New System.Windows.Forms.Padding(5)
        Me.button46.Name = "button46"
        Me.button46.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button46.Size = New System.Drawing.Size(298, 15)
        Me.button46.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button46.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button46.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button46.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button46.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button46.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button46.Style.CornerDiameter = 5
        Me.button46.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button46.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button46.Style.GradientAngle = 90
        Me.button46.TabIndex = 38
        '
        'button28
        '
        Me.button28.AllowDrop = True
        Me.button28.CanvasColor = System.Drawing.SystemColors.Control
        Me.button28.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button28.DisabledBackColor = System.Drawing.Color.Empty
        Me.button28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button28.Location = New System.Drawing.Point(313, 240)
        Me.button28.Margin = New System.Windows.Forms.Padding(5)
        Me.button28.Name = "button28"
        Me.button28.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button28.Size = New System.Drawing.Size(298, 15)
        Me.button28.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button28.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button28.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button28.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button28.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button28.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button28.Style.CornerDiameter = 5
        Me.button28.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button28.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button28.Style.GradientAngle = 90
        Me.button28.TabIndex = 37
        '
        'button10
        '
        Me.button10.AllowDrop = True
        Me.button10.CanvasColor = System.Drawing.SystemColors.Control
        Me.button10.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button10.DisabledBackColor = System.Drawing.Color.Empty
        Me.button10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button10.Location = New System.Drawing.Point(5, 240)
        Me.button10.Margin = New System.Windows.Forms.Padding(5)
        Me.button10.Name = "button10"
        Me.button10.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button10.Size = New System.Drawing.Size(298, 15)
        Me.button10.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button10.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button10.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button10.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button10.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button10.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button10.Style.CornerDiameter = 5
        Me.button10.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button10.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button10.Style.GradientAngle = 90
        Me.button10.TabIndex = 36
        '
        'button63
        '
        Me.button63.AllowDrop = True
        Me.button63.CanvasColor = System.Drawing.SystemColors.Control
        Me.button63.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button63.DisabledBackColor = System.Drawing.Color.Empty
        Me.button63.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button63.Location = New System.Drawing.Point(929, 215)
        Me.button63.Margin = New System.Windows.Forms.Padding(5)
        Me.button63.Name = "button63"
        Me.button63.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button63.Size = New System.Drawing.Size(301, 15)
        Me.button63.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button63.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button63.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button63.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button63.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button63.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button63.Style.CornerDiameter = 5
        Me.button63.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button63.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button63.Style.GradientAngle = 90
        Me.button63.TabIndex = 35
        '
        'button45
        '
        Me.button45.AllowDrop = True
        Me.button45.CanvasColor = System.Drawing.SystemColors.Control
        Me.button45.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button45.DisabledBackColor = System.Drawing.Color.Empty
        Me.button45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button45.Location = New System.Drawing.Point(621, 215)
        Me.button45.Margin = New System.Windows.Forms.Padding(5)
        Me.button45.Name = "button45"
        Me.button45.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button45.Size = New System.Drawing.Size(298, 15)
        Me.button45.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button45.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button45.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button45.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button45.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button45.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button45.Style.CornerDiameter = 5
        Me.button45.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button45.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button45.Style.GradientAngle = 90
        Me.button45.TabIndex = 34
        '
        'button27
        '
        Me.button27.AllowDrop = True
        Me.button27.CanvasColor = System.Drawing.SystemColors.Control
        Me.button27.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button27.DisabledBackColor = System.Drawing.Color.Empty
        Me.button27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button27.Location = New System.Drawing.Point(313, 215)
        Me.button27.Margin = New System.Windows.Forms.Padding(5)
        Me.button27.Name = "button27"
        Me.button27.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button27.Size = New System.Drawing.Size(298, 15)
        Me.button27.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button27.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button27.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button27.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button27.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button27.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button27.Style.CornerDiameter = 5
        Me.button27.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button27.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button27.Style.GradientAngle = 90
        Me.button27.TabIndex = 33
        '
        'button9
        '
        Me.button9.AllowDrop = True
        Me.button9.CanvasColor = System.Drawing.SystemColors.Control
        Me.button9.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button9.DisabledBackColor = System.Drawing.Color.Empty
        Me.button9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button9.Location = New System.Drawing.Point(5, 215)
        Me.button9.Margin = New System.Windows.Forms.Padding(5)
        Me.button9.Name = "button9"
        Me.button9.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button9.Size = New System.Drawing.Size(298, 15)
        Me.button9.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button9.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button9.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button9.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button9.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button9.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button9.Style.CornerDiameter = 5
        Me.button9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button9.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button9.Style.GradientAngle = 90
        Me.button9.TabIndex = 32
        '
        'button62
        '
        Me.button62.AllowDrop = True
        Me.button62.CanvasColor = System.Drawing.SystemColors.Control
        Me.button62.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button62.DisabledBackColor = System.Drawing.Color.Empty
        Me.button62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button62.Location = New System.Drawing.Point(929, 190)
        Me.button62.Margin = New System.Windows.Forms.Padding(5)
        Me.button62.Name = "button62"
        Me.button62.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button62.Size = New System.Drawing.Size(301, 15)
        Me.button62.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button62.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button62.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button62.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button62.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button62.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button62.Style.CornerDiameter = 5
        Me.button62.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button62.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button62.Style.GradientAngle = 90
        Me.button62.TabIndex = 31
        '
        'button44
        '
        Me.button44.AllowDrop = True
        Me.button44.CanvasColor = System.Drawing.SystemColors.Control
        Me.button44.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button44.DisabledBackColor = System.Drawing.Color.Empty
        Me.button44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button44.Location = New System.Drawing.Point(621, 190)
        Me.button44.Margin = New System.Windows.Forms.Padding(5)
        Me.button44.Name = "button44"
        Me.button44.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button44.Size = New System.Drawing.Size(298, 15)
        Me.button44.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button44.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button44.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button44.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button44.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button44.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button44.Style.CornerDiameter = 5
        Me.button44.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button44.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button44.Style.GradientAngle = 90
        Me.button44.TabIndex = 30
        '
        'button8
        '
        Me.button8.AllowDrop = True
        Me.button8.CanvasColor = System.Drawing.SystemColors.Control
        Me.button8.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button8.DisabledBackColor = System.Drawing.Color.Empty
        Me.button8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button8.Location = New System.Drawing.Point(5, 190)
        Me.button8.Margin = New System.Windows.Forms.Padding(5)
        Me.button8.Name = "button8"
        Me.button8.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button8.Size = New System.Drawing.Size(298, 15)
        Me.button8.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button8.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button8.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button8.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button8.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button8.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button8.Style.CornerDiameter = 5
        Me.button8.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button8.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button8.Style.GradientAngle = 90
        Me.button8.TabIndex = 28
        '
        'button61
        '
        Me.button61.AllowDrop = True
        Me.button61.CanvasColor = System.Drawing.SystemColors.Control
        Me.button61.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button61.DisabledBackColor = System.Drawing.Color.Empty
        Me.button61.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button61.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button61.Location = New System.Drawing.Point(929, 165)
        Me.button61.Margin = New System.Windows.Forms.Padding(5)
        Me.button61.Name = "button61"
        Me.button61.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button61.Size = New System.Drawing.Size(301, 15)
        Me.button61.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button61.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.button61.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.button61.Style.BackgroundImagePosition = CType(7, DevComponents.DotNetBar.eBackgroundImagePosition)
        Me.button61.Style.BorderColor.ColorSchemePart = CType(36, DevComponents.DotNetBar.eColorSchemePart)
        Me.button61.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button61.Style.CornerDiameter = 5
        Me.button61.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button61.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.button61.Style.GradientAngle = 90
        Me.button61.TabIndex = 27
        '
        'button43
        '
        Me.button43.AllowDrop = True
        Me.button43.CanvasColor = System.Drawing.SystemColors.Control
        Me.button43.ColorSchemeStyle = CType(4, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.button43.DisabledBackColor = System.Drawing.Color.Empty
    End Sub

End Class
