Partial Class Form1
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem27), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem105), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem17), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem25), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem18), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem19), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem20), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem21), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem22), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem23), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem24), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem28), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem29), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem30), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem31), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem26), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem32), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem33), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem34), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem35), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem36), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem37), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem64), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem65), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem66), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem67), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem68), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem69), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem38), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem70), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem39), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem40), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem41), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem42), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem43), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem72), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem73), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem74), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem75), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem44), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem45), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem46), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem47), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem76), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem77), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem78), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem79), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem48), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem49), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem81), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem50), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem51), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem52), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem53), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem54), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem56), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem57), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem58), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem59), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem60), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem89), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem90), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem91), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem92), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem61), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem93), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem95), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem62), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem63), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem71), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem80), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem82), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem83), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem84), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem85), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem86), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem55), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem87), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem88), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem94), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem96), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem97), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem98), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem99), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem100), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem101), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem102), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem103, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem104), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem107, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem106)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Hovered.Options.UseFont = True
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Normal.Options.UseFont = True
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.BackColor2 = System.Drawing.Color.Cyan
        Me.PopupMenu1.MenuAppearance.AppearanceMenu.Pressed.Options.UseBackColor = True
        Me.PopupMenu1.MenuAppearance.HeaderItemAppearance.BackColor = System.Drawing.Color.Green
        Me.PopupMenu1.MenuAppearance.MenuCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.PopupMenu1.MenuAppearance.MenuCaption.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(78, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(78, Byte), Integer))
        Me.PopupMenu1.MenuAppearance.MenuCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PopupMenu1.MenuAppearance.MenuCaption.ForeColor = System.Drawing.Color.White
        Me.PopupMenu1.MenuAppearance.MenuCaption.Options.UseBackColor = True
        Me.PopupMenu1.MenuAppearance.MenuCaption.Options.UseBorderColor = True
        Me.PopupMenu1.MenuAppearance.MenuCaption.Options.UseFont = True
        Me.PopupMenu1.MenuAppearance.MenuCaption.Options.UseForeColor = True
        Me.PopupMenu1.MenuCaption = "EasyDesktop - Select Character"
        Me.PopupMenu1.MultiColumn = DevExpress.Utils.DefaultBoolean.[True]
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.OptionsMultiColumn.ColumnCount = 11
        Me.PopupMenu1.OptionsMultiColumn.ImageHorizontalAlignment = DevExpress.Utils.Drawing.ItemHorizontalAlignment.Center
        Me.PopupMenu1.OptionsMultiColumn.ImageVerticalAlignment = DevExpress.Utils.Drawing.ItemVerticalAlignment.Center
        Me.PopupMenu1.OptionsMultiColumn.LargeImages = DevExpress.Utils.DefaultBoolean.[False]
        Me.PopupMenu1.OptionsMultiColumn.ShowItemText = DevExpress.Utils.DefaultBoolean.[True]
        Me.PopupMenu1.ShowCaption = True
        Me.PopupMenu1.ShowNavigationHeader = DevExpress.Utils.DefaultBoolean.[False]
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "¡"
        Me.BarButtonItem1.Id = 151
        Me.BarButtonItem1.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "¢"
        Me.BarButtonItem2.Id = 152
        Me.BarButtonItem2.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "£"
        Me.BarButtonItem3.Id = 153
        Me.BarButtonItem3.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "¤"
        Me.BarButtonItem4.Id = 154
        Me.BarButtonItem4.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "¥"
        Me.BarButtonItem5.Id = 155
        Me.BarButtonItem5.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "¦"
        Me.BarButtonItem6.Id = 156
        Me.BarButtonItem6.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "§"
        Me.BarButtonItem7.Id = 157
        Me.BarButtonItem7.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "¨"
        Me.BarButtonItem8.Id = 158
        Me.BarButtonItem8.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "ª"
        Me.BarButtonItem10.Id = 160
        Me.BarButtonItem10.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "«"
        Me.BarButtonItem11.Id = 161
        Me.BarButtonItem11.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "»"
        Me.BarButtonItem27.Id = 177
        Me.BarButtonItem27.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "¬"
        Me.BarButtonItem12.Id = 162
        Me.BarButtonItem12.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "®"
        Me.BarButtonItem14.Id = 164
        Me.BarButtonItem14.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem105
        '
        Me.BarButtonItem105.Caption = "™"
        Me.BarButtonItem105.Id = 255
        Me.BarButtonItem105.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem105.Name = "BarButtonItem105"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "©"
        Me.BarButtonItem9.Id = 159
        Me.BarButtonItem9.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "¯"
        Me.BarButtonItem15.Id = 165
        Me.BarButtonItem15.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "°"
        Me.BarButtonItem16.Id = 166
        Me.BarButtonItem16.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "±"
        Me.BarButtonItem17.Id = 167
        Me.BarButtonItem17.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "¹"
        Me.BarButtonItem25.Id = 175
        Me.BarButtonItem25.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "²"
        Me.BarButtonItem18.Id = 168
        Me.BarButtonItem18.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "³"
        Me.BarButtonItem19.Id = 169
        Me.BarButtonItem19.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "´"
        Me.BarButtonItem20.Id = 170
        Me.BarButtonItem20.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "µ"
        Me.BarButtonItem21.Id = 171
        Me.BarButtonItem21.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "¶"
        Me.BarButtonItem22.Id = 172
        Me.BarButtonItem22.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "·"
        Me.BarButtonItem23.Id = 173
        Me.BarButtonItem23.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "¸"
        Me.BarButtonItem24.Id = 174
        Me.BarButtonItem24.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "¼"
        Me.BarButtonItem28.Id = 178
        Me.BarButtonItem28.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem28.Name = "BarButtonItem28"
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "½"
        Me.BarButtonItem29.Id = 179
        Me.BarButtonItem29.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Caption = "¾"
        Me.BarButtonItem30.Id = 180
        Me.BarButtonItem30.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem30.Name = "BarButtonItem30"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "¿"
        Me.BarButtonItem31.Id = 181
        Me.BarButtonItem31.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "º"
        Me.BarButtonItem26.Id = 176
        Me.BarButtonItem26.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "À"
        Me.BarButtonItem32.Id = 182
        Me.BarButtonItem32.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "Á"
        Me.BarButtonItem33.Id = 183
        Me.BarButtonItem33.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "Â"
        Me.BarButtonItem34.Id = 184
        Me.BarButtonItem34.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "Ã"
        Me.BarButtonItem35.Id = 185
        Me.BarButtonItem35.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'BarButtonItem36
        '
        Me.BarButtonItem36.Caption = "Ä"
        Me.BarButtonItem36.Id = 186
        Me.BarButtonItem36.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem36.Name = "BarButtonItem36"
        '
        'BarButtonItem37
        '
        Me.BarButtonItem37.Caption = "Å"
        Me.BarButtonItem37.Id = 187
        Me.BarButtonItem37.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem37.Name = "BarButtonItem37"
        '
        'BarButtonItem64
        '
        Me.BarButtonItem64.Caption = "à"
        Me.BarButtonItem64.Id = 214
        Me.BarButtonItem64.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem64.Name = "BarButtonItem64"
        '
        'BarButtonItem65
        '
        Me.BarButtonItem65.Caption = "á"
        Me.BarButtonItem65.Id = 215
        Me.BarButtonItem65.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem65.Name = "BarButtonItem65"
        '
        'BarButtonItem66
        '
        Me.BarButtonItem66.Caption = "â"
        Me.BarButtonItem66.Id = 216
        Me.BarButtonItem66.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem66.Name = "BarButtonItem66"
        '
        'BarButtonItem67
        '
        Me.BarButtonItem67.Caption = "ã"
        Me.BarButtonItem67.Id = 217
        Me.BarButtonItem67.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem67.Name = "BarButtonItem67"
        '
        'BarButtonItem68
        '
        Me.BarButtonItem68.Caption = "ä"
        Me.BarButtonItem68.Id = 218
        Me.BarButtonItem68.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem68.Name = "BarButtonItem68"
        '
        'BarButtonItem69
        '
        Me.BarButtonItem69.Caption = "å"
        Me.BarButtonItem69.Id = 219
        Me.BarButtonItem69.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem69.Name = "BarButtonItem69"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Æ"
        Me.BarButtonItem38.Id = 188
        Me.BarButtonItem38.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem38.Name = "BarButtonItem38"
        '
        'BarButtonItem70
        '
        Me.BarButtonItem70.Caption = "æ"
        Me.BarButtonItem70.Id = 220
        Me.BarButtonItem70.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem70.Name = "BarButtonItem70"
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "Ç"
        Me.BarButtonItem39.Id = 189
        Me.BarButtonItem39.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "È"
        Me.BarButtonItem40.Id = 190
        Me.BarButtonItem40.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "É"
        Me.BarButtonItem41.Id = 191
        Me.BarButtonItem41.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'BarButtonItem42
        '
        Me.BarButtonItem42.Caption = "Ê"
        Me.BarButtonItem42.Id = 192
        Me.BarButtonItem42.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem42.Name = "BarButtonItem42"
        '
        'BarButtonItem43
        '
        Me.BarButtonItem43.Caption = "Ë"
        Me.BarButtonItem43.Id = 193
        Me.BarButtonItem43.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem43.Name = "BarButtonItem43"
        '
        'BarButtonItem72
        '
        Me.BarButtonItem72.Caption = "è"
        Me.BarButtonItem72.Id = 222
        Me.BarButtonItem72.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem72.Name = "BarButtonItem72"
        '
        'BarButtonItem73
        '
        Me.BarButtonItem73.Caption = "é"
        Me.BarButtonItem73.Id = 223
        Me.BarButtonItem73.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem73.Name = "BarButtonItem73"
        '
        'BarButtonItem74
        '
        Me.BarButtonItem74.Caption = "ê"
        Me.BarButtonItem74.Id = 224
        Me.BarButtonItem74.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem74.Name = "BarButtonItem74"
        '
        'BarButtonItem75
        '
        Me.BarButtonItem75.Caption = "ë"
        Me.BarButtonItem75.Id = 225
        Me.BarButtonItem75.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem75.Name = "BarButtonItem75"
        '
        'BarButtonItem44
        '
        Me.BarButtonItem44.Caption = "Ì"
        Me.BarButtonItem44.Id = 194
        Me.BarButtonItem44.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem44.Name = "BarButtonItem44"
        '
        'BarButtonItem45
        '
        Me.BarButtonItem45.Caption = "Í"
        Me.BarButtonItem45.Id = 195
        Me.BarButtonItem45.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem45.Name = "BarButtonItem45"
        '
        'BarButtonItem46
        '
        Me.BarButtonItem46.Caption = "Î"
        Me.BarButtonItem46.Id = 196
        Me.BarButtonItem46.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem46.Name = "BarButtonItem46"
        '
        'BarButtonItem47
        '
        Me.BarButtonItem47.Caption = "Ï"
        Me.BarButtonItem47.Id = 197
        Me.BarButtonItem47.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem47.Name = "BarButtonItem47"
        '
        'BarButtonItem76
        '
        Me.BarButtonItem76.Caption = "ì"
        Me.BarButtonItem76.Id = 226
        Me.BarButtonItem76.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem76.Name = "BarButtonItem76"
        '
        'BarButtonItem77
        '
        Me.BarButtonItem77.Caption = "í"
        Me.BarButtonItem77.Id = 227
        Me.BarButtonItem77.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem77.Name = "BarButtonItem77"
        '
        'BarButtonItem78
        '
        Me.BarButtonItem78.Caption = "î"
        Me.BarButtonItem78.Id = 228
        Me.BarButtonItem78.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem78.Name = "BarButtonItem78"
        '
        'BarButtonItem79
        '
        Me.BarButtonItem79.Caption = "ï"
        Me.BarButtonItem79.Id = 229
        Me.BarButtonItem79.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem79.Name = "BarButtonItem79"
        '
        'BarButtonItem48
        '
        Me.BarButtonItem48.Caption = "Ð"
        Me.BarButtonItem48.Id = 198
        Me.BarButtonItem48.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem48.Name = "BarButtonItem48"
        '
        'BarButtonItem49
        '
        Me.BarButtonItem49.Caption = "Ñ"
        Me.BarButtonItem49.Id = 199
        Me.BarButtonItem49.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem49.Name = "BarButtonItem49"
        '
        'BarButtonItem81
        '
        Me.BarButtonItem81.Caption = "ñ"
        Me.BarButtonItem81.Id = 231
        Me.BarButtonItem81.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem81.Name = "BarButtonItem81"
        '
        'BarButtonItem50
        '
        Me.BarButtonItem50.Caption = "Ò"
        Me.BarButtonItem50.Id = 200
        Me.BarButtonItem50.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem50.Name = "BarButtonItem50"
        '
        'BarButtonItem51
        '
        Me.BarButtonItem51.Caption = "Ó"
        Me.BarButtonItem51.Id = 201
        Me.BarButtonItem51.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem51.Name = "BarButtonItem51"
        '
        'BarButtonItem52
        '
        Me.BarButtonItem52.Caption = "Ô"
        Me.BarButtonItem52.Id = 202
        Me.BarButtonItem52.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem52.Name = "BarButtonItem52"
        '
        'BarButtonItem53
        '
        Me.BarButtonItem53.Caption = "Õ"
        Me.BarButtonItem53.Id = 203
        Me.BarButtonItem53.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem53.Name = "BarButtonItem53"
        '
        'BarButtonItem54
        '
        Me.BarButtonItem54.Caption = "Ö"
        Me.BarButtonItem54.Id = 204
        Me.BarButtonItem54.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem54.Name = "BarButtonItem54"
        '
        'BarButtonItem56
        '
        Me.BarButtonItem56.Caption = "Ø"
        Me.BarButtonItem56.Id = 206
        Me.BarButtonItem56.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem56.Name = "BarButtonItem56"
        '
        'BarButtonItem57
        '
        Me.BarButtonItem57.Caption = "Ù"
        Me.BarButtonItem57.Id = 207
        Me.BarButtonItem57.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem57.Name = "BarButtonItem57"
        '
        'BarButtonItem58
        '
        Me.BarButtonItem58.Caption = "Ú"
        Me.BarButtonItem58.Id = 208
        Me.BarButtonItem58.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem58.Name = "BarButtonItem58"
        '
        'BarButtonItem59
        '
        Me.BarButtonItem59.Caption = "Û"
        Me.BarButtonItem59.Id = 209
        Me.BarButtonItem59.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem59.Name = "BarButtonItem59"
        '
        'BarButtonItem60
        '
        Me.BarButtonItem60.Caption = "Ü"
        Me.BarButtonItem60.Id = 210
        Me.BarButtonItem60.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem60.Name = "BarButtonItem60"
        '
        'BarButtonItem89
        '
        Me.BarButtonItem89.Caption = "ù"
        Me.BarButtonItem89.Id = 239
        Me.BarButtonItem89.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem89.Name = "BarButtonItem89"
        '
        'BarButtonItem90
        '
        Me.BarButtonItem90.Caption = "ú"
        Me.BarButtonItem90.Id = 240
        Me.BarButtonItem90.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem90.Name = "BarButtonItem90"
        '
        'BarButtonItem91
        '
        Me.BarButtonItem91.Caption = "û"
        Me.BarButtonItem91.Id = 241
        Me.BarButtonItem91.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem91.Name = "BarButtonItem91"
        '
        'BarButtonItem92
        '
        Me.BarButtonItem92.Caption = "ü"
        Me.BarButtonItem92.Id = 242
        Me.BarButtonItem92.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem92.Name = "BarButtonItem92"
        '
        'BarButtonItem61
        '
        Me.BarButtonItem61.Caption = "Ý"
        Me.BarButtonItem61.Id = 211
        Me.BarButtonItem61.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem61.Name = "BarButtonItem61"
        '
        'BarButtonItem93
        '
        Me.BarButtonItem93.Caption = "ý"
        Me.BarButtonItem93.Id = 243
        Me.BarButtonItem93.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem93.Name = "BarButtonItem93"
        '
        'BarButtonItem95
        '
        Me.BarButtonItem95.Caption = "ÿ"
        Me.BarButtonItem95.Id = 245
        Me.BarButtonItem95.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem95.Name = "BarButtonItem95"
        '
        'BarButtonItem62
        '
        Me.BarButtonItem62.Caption = "Þ"
        Me.BarButtonItem62.Id = 212
        Me.BarButtonItem62.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem62.Name = "BarButtonItem62"
        '
        'BarButtonItem63
        '
        Me.BarButtonItem63.Caption = "ß"
        Me.BarButtonItem63.Id = 213
        Me.BarButtonItem63.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem63.Name = "BarButtonItem63"
        '
        'BarButtonItem71
        '
        Me.BarButtonItem71.Caption = "ç"
        Me.BarButtonItem71.Id = 221
        Me.BarButtonItem71.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem71.Name = "BarButtonItem71"
        '
        'BarButtonItem80
        '
        Me.BarButtonItem80.Caption = "ð"
        Me.BarButtonItem80.Id = 230
        Me.BarButtonItem80.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem80.Name = "BarButtonItem80"
        '
        'BarButtonItem82
        '
        Me.BarButtonItem82.Caption = "ò"
        Me.BarButtonItem82.Id = 232
        Me.BarButtonItem82.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem82.Name = "BarButtonItem82"
        '
        'BarButtonItem83
        '
        Me.BarButtonItem83.Caption = "ó"
        Me.BarButtonItem83.Id = 233
        Me.BarButtonItem83.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem83.Name = "BarButtonItem83"
        '
        'BarButtonItem84
        '
        Me.BarButtonItem84.Caption = "ô"
        Me.BarButtonItem84.Id = 234
        Me.BarButtonItem84.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem84.Name = "BarButtonItem84"
        '
        'BarButtonItem85
        '
        Me.BarButtonItem85.Caption = "õ"
        Me.BarButtonItem85.Id = 235
        Me.BarButtonItem85.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem85.Name = "BarButtonItem85"
        '
        'BarButtonItem86
        '
        Me.BarButtonItem86.Caption = "ö"
        Me.BarButtonItem86.Id = 236
        Me.BarButtonItem86.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem86.Name = "BarButtonItem86"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = ChrW(&HAD)
        Me.BarButtonItem13.Id = 163
        Me.BarButtonItem13.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem55
        '
        Me.BarButtonItem55.Caption = "×"
        Me.BarButtonItem55.Id = 205
        Me.BarButtonItem55.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem55.Name = "BarButtonItem55"
        '
        'BarButtonItem87
        '
        Me.BarButtonItem87.Caption = "÷"
        Me.BarButtonItem87.Id = 237
        Me.BarButtonItem87.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem87.Name = "BarButtonItem87"
        '
        'BarButtonItem88
        '
        Me.BarButtonItem88.Caption = "ø"
        Me.BarButtonItem88.Id = 238
        Me.BarButtonItem88.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem88.Name = "BarButtonItem88"
        '
        'BarButtonItem94
        '
        Me.BarButtonItem94.Caption = "þ"
        Me.BarButtonItem94.Id = 244
        Me.BarButtonItem94.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem94.Name = "BarButtonItem94"
        '
        'BarButtonItem96
        '
        Me.BarButtonItem96.Caption = "‰"
        Me.BarButtonItem96.Id = 246
        Me.BarButtonItem96.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem96.Name = "BarButtonItem96"
        '
        'BarButtonItem97
        '
        Me.BarButtonItem97.Caption = "€"
        Me.BarButtonItem97.Id = 247
        Me.BarButtonItem97.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem97.Name = "BarButtonItem97"
        '
        'BarButtonItem98
        '
        Me.BarButtonItem98.Caption = """"
        Me.BarButtonItem98.Id = 248
        Me.BarButtonItem98.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem98.Name = "BarButtonItem98"
        '
        'BarButtonItem99
        '
        Me.BarButtonItem99.Caption = """"
        Me.BarButtonItem99.Id = 249
        Me.BarButtonItem99.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem99.Name = "BarButtonItem99"
        '
        'BarButtonItem100
        '
        Me.BarButtonItem100.Caption = "‘"
        Me.BarButtonItem100.Id = 250
        Me.BarButtonItem100.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem100.Name = "BarButtonItem100"
        '
        'BarButtonItem101
        '
        Me.BarButtonItem101.Caption = "’"
        Me.BarButtonItem101.Id = 251
        Me.BarButtonItem101.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem101.Name = "BarButtonItem101"
        '
        'BarButtonItem102
        '
        Me.BarButtonItem102.Caption = "–"
        Me.BarButtonItem102.Id = 252
        Me.BarButtonItem102.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem102.Name = "BarButtonItem102"
        '
        'BarButtonItem103
        '
        Me.BarButtonItem103.Caption = "—"
        Me.BarButtonItem103.Id = 253
        Me.BarButtonItem103.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem103.Name = "BarButtonItem103"
        '
        'BarButtonItem104
        '
        Me.BarButtonItem104.Caption = "•"
        Me.BarButtonItem104.Id = 254
        Me.BarButtonItem104.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem104.Name = "BarButtonItem104"
        '
        'BarButtonItem107
        '
        Me.BarButtonItem107.Caption = "Font Samples..."
        Me.BarButtonItem107.Id = 261
        Me.BarButtonItem107.ImageOptions.Image = My.Resources.Resources.tiny2
        Me.BarButtonItem107.ItemAppearance.Normal.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarButtonItem107.ItemAppearance.Normal.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BarButtonItem107.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem107.ItemAppearance.Normal.Options.UseForeColor = True
        Me.BarButtonItem107.Name = "BarButtonItem107"
        '
        'BarButtonItem106
        '
        Me.BarButtonItem106.Caption = "  "
    End Sub

End Class
