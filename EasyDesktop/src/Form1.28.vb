Imports Microsoft.Win32
Imports System.DirectoryServices.ActiveDirectory
Imports DevExpress.XtraBars
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports Microsoft.WindowsAPICodePack.Shell
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Security.AccessControl
Imports DevExpress.Utils
Imports DevExpress
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevComponents.DotNetBar

Partial Public Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BarButtonItem106.Enabled = False
        Me.BarButtonItem106.Id = 268
        Me.BarButtonItem106.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarButtonItem106.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem106.Name = "BarButtonItem106"
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowGlyphSkinning = True
        Me.BarManager1.Controller = Me.BarAndDockingController1
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarButtonItem30, Me.BarButtonItem31, Me.BarButtonItem32, Me.BarButtonItem33, Me.BarButtonItem34, Me.BarButtonItem35, Me.BarButtonItem36, Me.BarButtonItem37, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.BarButtonItem41, Me.BarButtonItem42, Me.BarButtonItem43, Me.BarButtonItem44, Me.BarButtonItem45, Me.BarButtonItem46, Me.BarButtonItem47, Me.BarButtonItem48, Me.BarButtonItem49, Me.BarButtonItem50, Me.BarButtonItem51, Me.BarButtonItem52, Me.BarButtonItem53, Me.BarButtonItem54, Me.BarButtonItem55, Me.BarButtonItem56, Me.BarButtonItem57, Me.BarButtonItem58, Me.BarButtonItem59, Me.BarButtonItem60, Me.BarButtonItem61, Me.BarButtonItem62, Me.BarButtonItem63, Me.BarButtonItem64, Me.BarButtonItem65, Me.BarButtonItem66, Me.BarButtonItem67, Me.BarButtonItem68, Me.BarButtonItem69, Me.BarButtonItem70, Me.BarButtonItem71, Me.BarButtonItem72, Me.BarButtonItem73, Me.BarButtonItem74, Me.BarButtonItem75, Me.BarButtonItem76, Me.BarButtonItem77, Me.BarButtonItem78, Me.BarButtonItem79, Me.BarButtonItem80, Me.BarButtonItem81, Me.BarButtonItem82, Me.BarButtonItem83, Me.BarButtonItem84, Me.BarButtonItem85, Me.BarButtonItem86, Me.BarButtonItem87, Me.BarButtonItem88, Me.BarButtonItem89, Me.BarButtonItem90, Me.BarButtonItem91, Me.BarButtonItem92, Me.BarButtonItem93, Me.BarButtonItem94, Me.BarButtonItem95, Me.BarButtonItem96, Me.BarButtonItem97, Me.BarButtonItem98, Me.BarButtonItem99, Me.BarButtonItem100, Me.BarButtonItem101, Me.BarButtonItem102, Me.BarButtonItem103, Me.BarButtonItem104, Me.BarButtonItem105, Me.BarButtonItem107, Me.BarHeaderItem1, Me.BarButtonItem106})
        Me.BarManager1.MaxItemId = 269
        Me.BarManager1.OptionsLayout.AllowAddNewItems = False
        Me.BarManager1.OptionsStubGlyphs.Padding = New System.Windows.Forms.Padding(10)
        Me.BarManager1.ShowCloseButton = True
        Me.BarManager1.ShowScreenTipsInToolbars = False
        Me.BarAndDockingController1.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BarAndDockingController1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.BarAndDockingController1.PaintStyleName = "OfficeXP"
        Me.BarAndDockingController1.PropertiesBar.DefaultGlyphSize = New System.Drawing.Size(16, 16)
        Me.BarAndDockingController1.PropertiesBar.DefaultLargeGlyphSize = New System.Drawing.Size(32, 32)
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1235, 0)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 784)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1235, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 784)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1235, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 784)
        Me.BarHeaderItem1.Caption = "BarHeaderItem1"
        Me.BarHeaderItem1.Id = 267
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cmenutitle, Me.cstartups, Me.cmenucenter, Me.cdescription, Me.cmenuhide, Me.cicons, Me.ctextcolor, Me.cbackcolor, Me.crunstyle, Me.cadmin, Me.claunchatstart, Me.cpassword, Me.cprompt, Me.cmacro, Me.cdefaultdir, Me.cswitches, Me.ccommandline})
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(-25, -25)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(2, 2)
        Me.ListView1.TabIndex = 40
        Me.ListView1.TabStop = False
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.cmenutitle.Text = "cmenutitle"
        Me.cstartups.Text = "cstartups"
        Me.cmenucenter.Text = "cmenucenter"
        Me.cdescription.Text = "cdescription"
        Me.cmenuhide.Text = "cmenuhide"
        Me.cicons.Text = "cicons"
        Me.ctextcolor.Text = "ctextcolor"
        Me.cbackcolor.Text = "cbackcolor"
        Me.crunstyle.Text = "crunstyle"
        Me.cadmin.Text = "cadmin"
        Me.claunchatstart.Text = "claunchatstart"
        Me.cpassword.Text = "cpassword"
        Me.cprompt.Text = "cprompt"
        Me.cmacro.Text = "cmacro"
        Me.cdefaultdir.Text = "cdefaultdir"
        Me.cswitches.Text = "cswitches"
        Me.ccommandline.Text = "ccommandline"
        Me.small21.Image = CType(resources.GetObject("small21.Image"), System.Drawing.Image)
        Me.small21.Location = New System.Drawing.Point(548, 718)
        Me.small21.Name = "small21"
        Me.small21.Size = New System.Drawing.Size(22, 16)
        Me.small21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small21.TabIndex = 45
        Me.small21.TabStop = False
        Me.small21.Visible = False
        Me.small22.Image = CType(resources.GetObject("small22.Image"), System.Drawing.Image)
        Me.small22.Location = New System.Drawing.Point(576, 718)
        Me.small22.Name = "small22"
        Me.small22.Size = New System.Drawing.Size(22, 16)
        Me.small22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.small22.TabIndex = 50
        Me.small22.TabStop = False
        Me.small22.Visible = False
        Me.SaveFileDialog1.Filter = "ZIP Files (*.zip)|*.zip|All files (*.*)|*.*"
        Me.SaveFileDialog1.Title = "Save Backup As"
        Me.BcTrialVersion1.AlreadyExpiredFlagKeyName = "DisplayName"
        Me.BcTrialVersion1.ExpirationInfoVarKeyName = "Version"
        Me.BcTrialVersion1.ExpiresInDays = 0
        Me.BcTrialVersion1.ExpiresOnDate = "1/1/1980 12:00:00 AM"
        Me.BcTrialVersion1.NumberOfTries = 15
        Me.BcTrialVersion1.RegRootKey = Bestcode.REG_KEY_TYPE.HKEY_LOCAL_MACHINE
        Me.BcTrialVersion1.RegSubKey = "SOFTWARE\Software Dynamics\Components\1.0"
        Me.Appearance.BackColor = System.Drawing.Color.Black
        Me.Appearance.BackColor2 = System.Drawing.Color.Black
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1235, 784)
        Me.Controls.Add(Me.small22)
        Me.Controls.Add(Me.small21)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.small20)
        Me.Controls.Add(Me.small19)
        Me.Controls.Add(Me.small18)
        Me.Controls.Add(Me.small17)
        Me.Controls.Add(Me.small16)
        Me.Controls.Add(Me.small15)
        Me.Controls.Add(Me.small14)
        Me.Controls.Add(Me.small13)
        Me.Controls.Add(Me.small7)
        Me.Controls.Add(Me.small12)
        Me.Controls.Add(Me.small10)
        Me.Controls.Add(Me.small11)
        Me.Controls.Add(Me.small6)
        Me.Controls.Add(Me.small3)
        Me.Controls.Add(Me.small9)
        Me.Controls.Add(Me.small5)
        Me.Controls.Add(Me.small4)
        Me.Controls.Add(Me.small2)
        Me.Controls.Add(Me.small8)
        Me.Controls.Add(Me.small1)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.Bar2)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Glow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "skin"
        Me.Text = "EasyDesktop 10"
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel1.ResumeLayout(False)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarAndDockingController1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.small22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
