Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.HideButtonItem.Image = CType(resources.GetObject("HideButtonItem.Image"), System.Drawing.Image)
        Me.HideButtonItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HideButtonItem.Name = "HideButtonItem"
        Me.HideButtonItem.Size = New System.Drawing.Size(190, 30)
        Me.HideButtonItem.Text = "Hide Button"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(187, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripSeparator5, Me.FolderToolStripMenuItem, Me.GLobeToolStripMenuItem, Me.EmailToolStripMenuItem, Me.StarToolStripMenuItem, Me.ApplicationToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21})
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(190, 30)
        Me.ToolStripMenuItem3.Text = "Button Icon"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem9.Text = "No Icon"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(132, 6)
        '
        'FolderToolStripMenuItem
        '
        Me.FolderToolStripMenuItem.Image = CType(resources.GetObject("FolderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FolderToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FolderToolStripMenuItem.Name = "FolderToolStripMenuItem"
        Me.FolderToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.FolderToolStripMenuItem.Text = "Folder"
        '
        'GLobeToolStripMenuItem
        '
        Me.GLobeToolStripMenuItem.Image = CType(resources.GetObject("GLobeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GLobeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GLobeToolStripMenuItem.Name = "GLobeToolStripMenuItem"
        Me.GLobeToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.GLobeToolStripMenuItem.Text = "Web"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Image = CType(resources.GetObject("EmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
        '
        'StarToolStripMenuItem
        '
        Me.StarToolStripMenuItem.Image = CType(resources.GetObject("StarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StarToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StarToolStripMenuItem.Name = "StarToolStripMenuItem"
        Me.StarToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.StarToolStripMenuItem.Text = "Application"
        '
        'ApplicationToolStripMenuItem
        '
        Me.ApplicationToolStripMenuItem.Image = CType(resources.GetObject("ApplicationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ApplicationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ApplicationToolStripMenuItem.Name = "ApplicationToolStripMenuItem"
        Me.ApplicationToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ApplicationToolStripMenuItem.Text = "Document"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem4.Text = "Game"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem5.Text = "Lock"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem6.Text = "Blue Star"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem7.Text = "Green Star"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem8.Text = "Gray Star"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem10.Text = "Yellow Star"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = CType(resources.GetObject("ToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem11.Text = "Red Star"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem12.Text = "Word"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem13.Text = "Excel"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = CType(resources.GetObject("ToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem14.Text = "Outlook"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = CType(resources.GetObject("ToolStripMenuItem15.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem15.Text = "PowerPoint"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Image = CType(resources.GetObject("ToolStripMenuItem16.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem16.Text = "Publisher"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Image = CType(resources.GetObject("ToolStripMenuItem17.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem17.Text = "Heart"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Image = CType(resources.GetObject("ToolStripMenuItem18.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem18.Text = "Music"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Image = CType(resources.GetObject("ToolStripMenuItem19.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem19.Text = "Info"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Image = CType(resources.GetObject("ToolStripMenuItem20.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem20.Text = "Sprocket"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Image = CType(resources.GetObject("ToolStripMenuItem21.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripMenuItem21.Text = "Alert"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(187, 6)
        '
        'InsertButtonToolStripMenuItem
        '
        Me.InsertButtonToolStripMenuItem.Image = CType(resources.GetObject("InsertButtonToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InsertButtonToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InsertButtonToolStripMenuItem.Name = "InsertButtonToolStripMenuItem"
        Me.InsertButtonToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.InsertButtonToolStripMenuItem.Text = "Insert Button"
        '
        'AlphabetizeMenuItem20
        '
        Me.AlphabetizeMenuItem20.Image = CType(resources.GetObject("AlphabetizeMenuItem20.Image"), System.Drawing.Image)
        Me.AlphabetizeMenuItem20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AlphabetizeMenuItem20.Name = "AlphabetizeMenuItem20"
        Me.AlphabetizeMenuItem20.Size = New System.Drawing.Size(190, 30)
        Me.AlphabetizeMenuItem20.Text = "Alphabetize"
        '
        'ClearDeleteButtonToolStripMenuItem
        '
        Me.ClearDeleteButtonToolStripMenuItem.Image = CType(resources.GetObject("ClearDeleteButtonToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearDeleteButtonToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClearDeleteButtonToolStripMenuItem.Name = "ClearDeleteButtonToolStripMenuItem"
        Me.ClearDeleteButtonToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.ClearDeleteButtonToolStripMenuItem.Text = "Delete Button"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(187, 6)
        '
        'FilePropertiesToolStripMenuItem
        '
        Me.FilePropertiesToolStripMenuItem.Image = CType(resources.GetObject("FilePropertiesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FilePropertiesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FilePropertiesToolStripMenuItem.Name = "FilePropertiesToolStripMenuItem"
        Me.FilePropertiesToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.FilePropertiesToolStripMenuItem.Text = "File Properties..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(187, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(190, 30)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1063, 680)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 32)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(968, 712)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(944, 712)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(920, 712)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(896, 712)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(872, 712)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(848, 712)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 9
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DereferenceLinks = False
        Me.OpenFileDialog1.Filter = "Image Files|*.jpg;*.jpeg;*.bmp;*.gif;*.png"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = False
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "EasyDesktop - Click here to insert special characters."
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        '
        'Highlighter1
        '
        Me.Highlighter1.ContainerControl = Me
        Me.Highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 3000
        '
        'Timer4
        '
        Me.Timer4.Interval = 750
        '
        'small1
        '
        Me.small1.Image = CType(resources.GetObject("small1.Image"), System.Drawing.Image)
        Me.small1.Location = New System.Drawing.Point(368, 696)
        Me.small1.Name = "small1"
        Me.small1.Size = New System.Drawing.Size(22, 16)
        Me.small1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small1.TabIndex = 10
        Me.small1.TabStop = False
        Me.small1.Visible = False
        '
        'small2
        '
        Me.small2.Image = CType(resources.GetObject("small2.Image"), System.Drawing.Image)
        Me.small2.Location = New System.Drawing.Point(400, 696)
        Me.small2.Name = "small2"
        Me.small2.Size = New System.Drawing.Size(22, 16)
        Me.small2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small2.TabIndex = 11
        Me.small2.TabStop = False
        Me.small2.Visible = False
        '
        'small3
        '
        Me.small3.Image = CType(resources.GetObject("small3.Image"), System.Drawing.Image)
        Me.small3.Location = New System.Drawing.Point(432, 696)
        Me.small3.Name = "small3"
        Me.small3.Size = New System.Drawing.Size(22, 16)
        Me.small3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small3.TabIndex = 12
        Me.small3.TabStop = False
        Me.small3.Visible = False
        '
        'small8
        '
        Me.small8.Image = CType(resources.GetObject("small8.Image"), System.Drawing.Image)
        Me.small8.Location = New System.Drawing.Point(560, 696)
        Me.small8.Name = "small8"
        Me.small8.Size = New System.Drawing.Size(22, 16)
        Me.small8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small8.TabIndex = 13
        Me.small8.TabStop = False
        Me.small8.Visible = False
        '
        'small4
        '
        Me.small4.Image = CType(resources.GetObject("small4.Image"), System.Drawing.Image)
        Me.small4.Location = New System.Drawing.Point(464, 696)
        Me.small4.Name = "small4"
        Me.small4.Size = New System.Drawing.Size(22, 16)
        Me.small4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small4.TabIndex = 14
        Me.small4.TabStop = False
        Me.small4.Visible = False
        '
        'small5
        '
        Me.small5.Image = CType(resources.GetObject("small5.Image"), System.Drawing.Image)
        Me.small5.Location = New System.Drawing.Point(488, 696)
        Me.small5.Name = "small5"
        Me.small5.Size = New System.Drawing.Size(22, 16)
        Me.small5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small5.TabIndex = 15
        Me.small5.TabStop = False
        Me.small5.Visible = False
        '
        'small9
        '
        Me.small9.Image = CType(resources.GetObject("small9.Image"), System.Drawing.Image)
        Me.small9.Location = New System.Drawing.Point(584, 696)
        Me.small9.Name = "small9"
        Me.small9.Size = New System.Drawing.Size(22, 16)
        Me.small9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small9.TabIndex = 16
        Me.small9.TabStop = False
        Me.small9.Visible = False
        '
        'small6
        '
        Me.small6.Image = CType(resources.GetObject("small6.Image"), System.Drawing.Image)
        Me.small6.Location = New System.Drawing.Point(512, 696)
        Me.small6.Name = "small6"
        Me.small6.Size = New System.Drawing.Size(22, 16)
        Me.small6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small6.TabIndex = 17
        Me.small6.TabStop = False
        Me.small6.Visible = False
        '
        'small7
        '
        Me.small7.Image = CType(resources.GetObject("small7.Image"), System.Drawing.Image)
        Me.small7.Location = New System.Drawing.Point(536, 696)
        Me.small7.Name = "small7"
        Me.small7.Size = New System.Drawing.Size(22, 16)
        Me.small7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small7.TabIndex = 18
        Me.small7.TabStop = False
        Me.small7.Visible = False
        '
        'small10
        '
        Me.small10.Image = CType(resources.GetObject("small10.Image"), System.Drawing.Image)
        Me.small10.Location = New System.Drawing.Point(608, 696)
        Me.small10.Name = "small10"
        Me.small10.Size = New System.Drawing.Size(22, 16)
        Me.small10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small10.TabIndex = 20
        Me.small10.TabStop = False
        Me.small10.Visible = False
        '
        'small11
        '
        Me.small11.Image = CType(resources.GetObject("small11.Image"), System.Drawing.Image)
        Me.small11.Location = New System.Drawing.Point(632, 696)
        Me.small11.Name = "small11"
        Me.small11.Size = New System.Drawing.Size(22, 16)
        Me.small11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small11.TabIndex = 21
        Me.small11.TabStop = False
        Me.small11.Visible = False
        '
        'small12
        '
        Me.small12.Image = CType(resources.GetObject("small12.Image"), System.Drawing.Image)
        Me.small12.Location = New System.Drawing.Point(656, 696)
        Me.small12.Name = "small12"
        Me.small12.Size = New System.Drawing.Size(22, 16)
        Me.small12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small12.TabIndex = 22
        Me.small12.TabStop = False
        Me.small12.Visible = False
        '
        'small13
        '
        Me.small13.Image = CType(resources.GetObject("small13.Image"), System.Drawing.Image)
        Me.small13.Location = New System.Drawing.Point(684, 696)
        Me.small13.Name = "small13"
        Me.small13.Size = New System.Drawing.Size(22, 16)
        Me.small13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small13.TabIndex = 23
        Me.small13.TabStop = False
        Me.small13.Visible = False
        '
        'small14
        '
        Me.small14.Image = CType(resources.GetObject("small14.Image"), System.Drawing.Image)
        Me.small14.Location = New System.Drawing.Point(712, 696)
        Me.small14.Name = "small14"
        Me.small14.Size = New System.Drawing.Size(22, 16)
        Me.small14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small14.TabIndex = 24
        Me.small14.TabStop = False
        Me.small14.Visible = False
        '
        'small15
        '
        Me.small15.Image = CType(resources.GetObject("small15.Image"), System.Drawing.Image)
        Me.small15.Location = New System.Drawing.Point(368, 718)
        Me.small15.Name = "small15"
        Me.small15.Size = New System.Drawing.Size(22, 16)
        Me.small15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small15.TabIndex = 25
        Me.small15.TabStop = False
        Me.small15.Visible = False
        '
        'small16
        '
        Me.small16.Image = CType(resources.GetObject("small16.Image"), System.Drawing.Image)
        Me.small16.Location = New System.Drawing.Point(400, 718)
        Me.small16.Name = "small16"
        Me.small16.Size = New System.Drawing.Size(22, 16)
        Me.small16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small16.TabIndex = 26
        Me.small16.TabStop = False
        Me.small16.Visible = False
        '
        'small17
        '
        Me.small17.Image = CType(resources.GetObject("small17.Image"), System.Drawing.Image)
        Me.small17.Location = New System.Drawing.Point(432, 718)
        Me.small17.Name = "small17"
        Me.small17.Size = New System.Drawing.Size(22, 16)
        Me.small17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small17.TabIndex = 27
        Me.small17.TabStop = False
        Me.small17.Visible = False
        '
        'small18
        '
        Me.small18.Image = CType(resources.GetObject("small18.Image"), System.Drawing.Image)
        Me.small18.Location = New System.Drawing.Point(464, 720)
        Me.small18.Name = "small18"
        Me.small18.Size = New System.Drawing.Size(22, 16)
        Me.small18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small18.TabIndex = 28
        Me.small18.TabStop = False
        Me.small18.Visible = False
        '
        'small19
        '
        Me.small19.Image = CType(resources.GetObject("small19.Image"), System.Drawing.Image)
        Me.small19.Location = New System.Drawing.Point(492, 718)
        Me.small19.Name = "small19"
        Me.small19.Size = New System.Drawing.Size(22, 16)
        Me.small19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small19.TabIndex = 29
        Me.small19.TabStop = False
        Me.small19.Visible = False
        '
        'small20
        '
        Me.small20.Image = CType(resources.GetObject("small20.Image"), System.Drawing.Image)
        Me.small20.Location = New System.Drawing.Point(520, 718)
        Me.small20.Name = "small20"
        Me.small20.Size = New System.Drawing.Size(22, 16)
        Me.small20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small20.TabIndex = 30
        Me.small20.TabStop = False
        Me.small20.Visible = False
        '
        'MyPanel1
        '
        Me.MyPanel1.AllowDrop = True
        Me.MyPanel1.BackColor = System.Drawing.Color.Transparent
        Me.MyPanel1.CausesValidation = False
        Me.MyPanel1.ColumnCount = 4
        Me.MyPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.MyPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.MyPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.MyPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.MyPanel1.Controls.Add(Me.button72, 3, 17)
        Me.MyPanel1.Controls.Add(Me.button54, 2, 17)
        Me.MyPanel1.Controls.Add(Me.button36, 1, 17)
        Me.MyPanel1.Controls.Add(Me.button18, 0, 17)
        Me.MyPanel1.Controls.Add(Me.button71, 3, 16)
        Me.MyPanel1.Controls.Add(Me.button53, 2, 16)
        Me.MyPanel1.Controls.Add(Me.button35, 1, 16)
        Me.MyPanel1.Controls.Add(Me.button17, 0, 16)
        Me.MyPanel1.Controls.Add(Me.button70, 3, 15)
        Me.MyPanel1.Controls.Add(Me.button52, 2, 15)
        Me.MyPanel1.Controls.Add(Me.button34, 1, 15)
        Me.MyPanel1.Controls.Add(Me.button16, 0, 15)
        Me.MyPanel1.Controls.Add(Me.button69, 3, 14)
        Me.MyPanel1.Controls.Add(Me.button51, 2, 14)
        Me.MyPanel1.Controls.Add(Me.button33, 1, 14)
        Me.MyPanel1.Controls.Add(Me.button15, 0, 14)
        Me.MyPanel1.Controls.Add(Me.button68, 3, 13)
        Me.MyPanel1.Controls.Add(Me.button50, 2, 13)
        Me.MyPanel1.Controls.Add(Me.button32, 1, 13)
        Me.MyPanel1.Controls.Add(Me.button14, 0, 13)
        Me.MyPanel1.Controls.Add(Me.button67, 3, 12)
        Me.MyPanel1.Controls.Add(Me.button49, 2, 12)
        Me.MyPanel1.Controls.Add(Me.button31, 1, 12)
        Me.MyPanel1.Controls.Add(Me.button13, 0, 12)
        Me.MyPanel1.Controls.Add(Me.button66, 3, 11)
        Me.MyPanel1.Controls.Add(Me.button48, 2, 11)
        Me.MyPanel1.Controls.Add(Me.button30, 1, 11)
        Me.MyPanel1.Controls.Add(Me.button12, 0, 11)
        Me.MyPanel1.Controls.Add(Me.button65, 3, 10)
        Me.MyPanel1.Controls.Add(Me.button47, 2, 10)
        Me.MyPanel1.Controls.Add(Me.button29, 1, 10)
        Me.MyPanel1.Controls.Add(Me.button11, 0, 10)
        Me.MyPanel1.Controls.Add(Me.button64, 3, 9)
        Me.MyPanel1.Controls.Add(Me.button46, 2, 9)
        Me.MyPanel1.Controls.Add(Me.button28, 1, 9)
        Me.MyPanel1.Controls.Add(Me.button10, 0, 9)
        Me.MyPanel1.Controls.Add(Me.button63, 3, 8)
        Me.MyPanel1.Controls.Add(Me.button45, 2, 8)
        Me.MyPanel1.Controls.Add(Me.button27, 1, 8)
        Me.MyPanel1.Controls.Add(Me.button9, 0, 8)
        Me.MyPanel1.Controls.Add(Me.button62, 3, 7)
        Me.MyPanel1.Controls.Add(Me.button44, 2, 7)
        Me.MyPanel1.Controls.Add(Me.button8, 0, 7)
        Me.MyPanel1.Controls.Add(Me.button61, 3, 6)
        Me.MyPanel1.Controls.Add(Me.button43, 2, 6)
        Me.MyPanel1.Controls.Add(Me.button25, 1, 6)
        Me.MyPanel1.Controls.Add(Me.button7, 0, 6)
        Me.MyPanel1.Controls.Add(Me.button60, 3, 5)
        Me.MyPanel1.Controls.Add(Me.button42, 2, 5)
        Me.MyPanel1.Controls.Add(Me.button24, 1, 5)
        Me.MyPanel1.Controls.Add(Me.button6, 0, 5)
        Me.MyPanel1.Controls.Add(Me.button59, 3, 4)
        Me.MyPanel1.Controls.Add(Me.button41, 2, 4)
        Me.MyPanel1.Controls.Add(Me.button23, 1, 4)
        Me.MyPanel1.Controls.Add(Me.button5, 0, 4)
        Me.MyPanel1.Controls.Add(Me.button58, 3, 3)
        Me.MyPanel1.Controls.Add(Me.button40, 2, 3)
        Me.MyPanel1.Controls.Add(Me.button22, 1, 3)
        Me.MyPanel1.Controls.Add(Me.button4, 0, 3)
        Me.MyPanel1.Controls.Add(Me.button57, 3, 2)
        Me.MyPanel1.Controls.Add(Me.button39, 2, 2)
        Me.MyPanel1.Controls.Add(Me.button21, 1, 2)
        Me.MyPanel1.Controls.Add(Me.button3, 0, 2)
        Me.MyPanel1.Controls.Add(Me.button56, 3, 1)
        Me.MyPanel1.Controls.Add(Me.button38, 2, 1)
        Me.MyPanel1.Controls.Add(Me.button20, 1, 1)
        Me.MyPanel1.Controls.Add(Me.button2, 0, 1)
        Me.MyPanel1.Controls.Add(Me.button55, 3, 0)
        Me.MyPanel1.Controls.Add(Me.button37, 2, 0)
        Me.MyPanel1.Controls.Add(Me.button1, 0, 0)
        Me.MyPanel1.Controls.Add(Me.button26, 1, 7)
        Me.MyPanel1.Controls.Add(Me.button19, 1, 0)
        Me.MyPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel1.Location = New System.Drawing.Point(0, 42)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.MyPanel1.RowCount = 18
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.MyPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MyPanel1.Size = New System.Drawing.Size(1235, 607)
        Me.MyPanel1.TabIndex = 2
        Me.MyPanel1.Visible = False
        '
        'button72
        '
        Me.button72.AllowDrop = True
        Me.button72.CanvasColor = System.Drawing.SystemColors.Control
        Me.button72.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button72.DisabledBackColor = System.Drawing.Color.Empty
        Me.button72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button72.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button72.Location = New System.Drawing.Point(929, 440)
        Me.button72.Margin = New System.Windows.Forms.Padding(5)
        Me.button72.Name = "button72"
        Me.button72.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button72.Size = New System.Drawing.Size(301, 152)
        Me.button72.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button72.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button72.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button72.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button72.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button72.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button72.Style.CornerDiameter = 5
        Me.button72.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button72.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button72.Style.GradientAngle = 90
        Me.button72.TabIndex = 71
        '
        'button54
        '
        Me.button54.AllowDrop = True
        Me.button54.CanvasColor = System.Drawing.SystemColors.Control
        Me.button54.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button54.DisabledBackColor = System.Drawing.Color.Empty
        Me.button54.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button54.Location = New System.Drawing.Point(621, 440)
        Me.button54.Margin = New System.Windows.Forms.Padding(5)
        Me.button54.Name = "button54"
        Me.button54.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button54.Size = New System.Drawing.Size(298, 152)
        Me.button54.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button54.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button54.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button54.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button54.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button54.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button54.Style.CornerDiameter = 5
        Me.button54.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button54.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button54.Style.GradientAngle = 90
        Me.button54.TabIndex = 70
        '
        'button36
        '
        Me.button36.AllowDrop = True
        Me.button36.CanvasColor = System.Drawing.SystemColors.Control
        Me.button36.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button36.DisabledBackColor = System.Drawing.Color.Empty
        Me.button36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button36.Location = New System.Drawing.Point(313, 440)
        Me.button36.Margin = New System.Windows.Forms.Padding(5)
        Me.button36.Name = "button36"
        Me.button36.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button36.Size = New System.Drawing.Size(298, 152)
        Me.button36.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button36.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button36.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button36.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button36.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button36.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button36.Style.CornerDiameter = 5
        Me.button36.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button36.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button36.Style.GradientAngle = 90
        Me.button36.TabIndex = 69
        '
        'button18
        '
        Me.button18.AllowDrop = True
        Me.button18.CanvasColor = System.Drawing.SystemColors.Control
        Me.button18.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button18.DisabledBackColor = System.Drawing.Color.Empty
        Me.button18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button18.Location = New System.Drawing.Point(5, 440)
        Me.button18.Margin = New System.Windows.Forms.Padding(5)
        Me.button18.Name = "button18"
        Me.button18.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button18.Size = New System.Drawing.Size(298, 152)
        Me.button18.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button18.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button18.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.button18.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button18.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button18.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button18.Style.CornerDiameter = 5
        Me.button18.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button18.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button18.Style.GradientAngle = 90
        Me.button18.TabIndex = 68
        '
        'button71
        '
        Me.button71.AllowDrop = True
        Me.button71.CanvasColor = System.Drawing.SystemColors.Control
        Me.button71.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button71.DisabledBackColor = System.Drawing.Color.Empty
        Me.button71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button71.Location = New System.Drawing.Point(929, 415)
        Me.button71.Margin = New System.Windows.Forms.Padding(5)
        Me.button71.Name = "button71"
        Me.button71.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button71.Size = New System.Drawing.Size(301, 15)
        Me.button71.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button71.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button71.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button71.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button71.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button71.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button71.Style.CornerDiameter = 5
        Me.button71.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button71.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button71.Style.GradientAngle = 90
        Me.button71.TabIndex = 67
        '
        'button53
        '
        Me.button53.AllowDrop = True
        Me.button53.CanvasColor = System.Drawing.SystemColors.Control
        Me.button53.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button53.DisabledBackColor = System.Drawing.Color.Empty
        Me.button53.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button53.Location = New System.Drawing.Point(621, 415)
        Me.button53.Margin = New System.Windows.Forms.Padding(5)
        Me.button53.Name = "button53"
        Me.button53.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button53.Size = New System.Drawing.Size(298, 15)
        Me.button53.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button53.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button53.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button53.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button53.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button53.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button53.Style.CornerDiameter = 5
        Me.button53.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button53.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button53.Style.GradientAngle = 90
        Me.button53.TabIndex = 66
        '
        'button35
        '
        Me.button35.AllowDrop = True
        Me.button35.CanvasColor = System.Drawing.SystemColors.Control
        Me.button35.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button35.DisabledBackColor = System.Drawing.Color.Empty
        Me.button35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button35.Location = New System.Drawing.Point(313, 415)
        Me.button35.Margin = New System.Windows.Forms.Padding(5)
        Me.button35.Name = "button35"
        Me.button35.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button35.Size = New System.Drawing.Size(298, 15)
        Me.button35.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button35.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button35.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button35.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button35.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button35.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button35.Style.CornerDiameter = 5
        Me.button35.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button35.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button35.Style.GradientAngle = 90
        Me.button35.TabIndex = 65
        '
        'button17
        '
        Me.button17.AllowDrop = True
        Me.button17.CanvasColor = System.Drawing.SystemColors.Control
        Me.button17.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button17.DisabledBackColor = System.Drawing.Color.Empty
        Me.button17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button17.Location = New System.Drawing.Point(5, 415)
        Me.button17.Margin = New System.Windows.Forms.Padding(5)
        Me.button17.Name = "button17"
        Me.button17.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button17.Size = New System.Drawing.Size(298, 15)
        Me.button17.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button17.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button17.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button17.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button17.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button17.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button17.Style.CornerDiameter = 5
        Me.button17.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button17.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button17.Style.GradientAngle = 90
        Me.button17.TabIndex = 64
        '
        'button70
        '
        Me.button70.AllowDrop = True
        Me.button70.CanvasColor = System.Drawing.SystemColors.Control
        Me.button70.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button70.DisabledBackColor = System.Drawing.Color.Empty
        Me.button70.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button70.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button70.Location = New System.Drawing.Point(929, 390)
        Me.button70.Margin = New System.Windows.Forms.Padding(5)
        Me.button70.Name = "button70"
        Me.button70.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button70.Size = New System.Drawing.Size(301, 15)
        Me.button70.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button70.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button70.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button70.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button70.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button70.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button70.Style.CornerDiameter = 5
        Me.button70.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button70.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button70.Style.GradientAngle = 90
        Me.button70.TabIndex = 63
        '
        'button52
        '
        Me.button52.AllowDrop = True
        Me.button52.CanvasColor = System.Drawing.SystemColors.Control
        Me.button52.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button52.DisabledBackColor = System.Drawing.Color.Empty
        Me.button52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button52.Location = New System.Drawing.Point(621, 390)
        Me.button52.Margin = New System.Windows.Forms.Padding(5)
        Me.button52.Name = "button52"
        Me.button52.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button52.Size = New System.Drawing.Size(298, 15)
        Me.button52.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button52.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button52.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button52.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button52.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button52.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button52.Style.CornerDiameter = 5
        Me.button52.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button52.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button52.Style.GradientAngle = 90
        Me.button52.TabIndex = 62
        '
        'button34
        '
        Me.button34.AllowDrop = True
        Me.button34.CanvasColor = System.Drawing.SystemColors.Control
        Me.button34.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button34.DisabledBackColor = System.Drawing.Color.Empty
        Me.button34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button34.Location = New System.Drawing.Point(313, 390)
        Me.button34.Margin = New System.Windows.Forms.Padding(5)
        Me.button34.Name = "button34"
        Me.button34.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button34.Size = New System.Drawing.Size(298, 15)
        Me.button34.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button34.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button34.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button34.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button34.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button34.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button34.Style.CornerDiameter = 5
        Me.button34.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button34.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button34.Style.GradientAngle = 90
        Me.button34.TabIndex = 61
        '
        'button16
        '
        Me.button16.AllowDrop = True
        Me.button16.CanvasColor = System.Drawing.SystemColors.Control
        Me.button16.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button16.DisabledBackColor = System.Drawing.Color.Empty
        Me.button16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button16.Location = New System.Drawing.Point(5, 390)
        Me.button16.Margin = New System.Windows.Forms.Padding(5)
        Me.button16.Name = "button16"
        Me.button16.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button16.Size = New System.Drawing.Size(298, 15)
        Me.button16.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button16.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button16.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button16.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button16.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button16.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button16.Style.CornerDiameter = 5
        Me.button16.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button16.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button16.Style.GradientAngle = 90
        Me.button16.TabIndex = 60
        '
        'button69
        '
        Me.button69.AllowDrop = True
        Me.button69.CanvasColor = System.Drawing.SystemColors.Control
        Me.button69.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button69.DisabledBackColor = System.Drawing.Color.Empty
        Me.button69.Dock = System.Windows.Forms.DockStyle.Fill
        Me.button69.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button69.Location = New System.Drawing.Point(929, 365)
        Me.button69.Margin = New System.Windows.Forms.Padding(5)
        Me.button69.Name = "button69"
        Me.button69.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.button69.Size = New System.Drawing.Size(301, 15)
        Me.button69.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.button69.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.button69.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.button69.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.BottomRight
        Me.button69.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.button69.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.None
        Me.button69.Style.CornerDiameter = 5
        Me.button69.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.button69.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.button69.Style.GradientAngle = 90
        Me.button69.TabIndex = 59
        '
        'button51
        '
        Me.button51.AllowDrop = True
        Me.button51.CanvasColor = System.Drawing.SystemColors.Control
        Me.button51.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.button51.DisabledBackColor = System.Drawing.Color.Empty
    End Sub

End Class
