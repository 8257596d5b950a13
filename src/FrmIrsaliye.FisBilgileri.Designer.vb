Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions25 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject97 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject98 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject99 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions26 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions27 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions28 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions29 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject113 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject114 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject115 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject116 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions30 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject117 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject118 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject119 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject120 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions31 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject121 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject122 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject123 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject124 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions32 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject125 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject126 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject127 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject128 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions33 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject129 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject130 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject131 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject132 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions34 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject133 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject134 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject135 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject136 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions35 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject137 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject138 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject139 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject140 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions36 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject141 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject142 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject143 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject144 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions37 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject145 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject146 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject147 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject148 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions38 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject149 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject150 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject151 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject152 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions39 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject153 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject154 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject155 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject156 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'txtIrsFisEFatFlag
        '
        EditorButtonImageOptions25.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions25.SvgImageSize = New System.Drawing.Size(23, 23)
        EditorButtonImageOptions25.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisEFatFlag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 23, True, True, False, EditorButtonImageOptions25, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject97, SerializableAppearanceObject98, SerializableAppearanceObject99, SerializableAppearanceObject100, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisEFatFlag.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("id", "id", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("name", "Seçim Yapınız ...")})
        Me.txtIrsFisEFatFlag.Properties.NullText = ""
        Me.txtIrsFisEFatFlag.Size = New System.Drawing.Size(274, 22)
        Me.txtIrsFisEFatFlag.TabIndex = 0
        '
        'txtIrsFisSatKod
        '
        Me.txtIrsFisSatKod.EnterMoveNextControl = True
        Me.txtIrsFisSatKod.Location = New System.Drawing.Point(574, 116)
        Me.txtIrsFisSatKod.Name = "txtIrsFisSatKod"
        EditorButtonImageOptions26.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions26.SvgImageSize = New System.Drawing.Size(22, 22)
        EditorButtonImageOptions26.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisSatKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 22, True, True, False, EditorButtonImageOptions26, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, SerializableAppearanceObject104, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisSatKod.Size = New System.Drawing.Size(190, 22)
        Me.txtIrsFisSatKod.TabIndex = 14
        '
        'LabelControl102
        '
        Me.LabelControl102.Location = New System.Drawing.Point(499, 119)
        Me.LabelControl102.Name = "LabelControl102"
        Me.LabelControl102.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl102.TabIndex = 11
        Me.LabelControl102.Text = "Plasiyer"
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(9, 145)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl64.TabIndex = 2000000053
        Me.LabelControl64.Text = "Ödeme Şekli"
        '
        'txtodemesekli
        '
        Me.txtodemesekli.EnterMoveNextControl = True
        Me.txtodemesekli.Location = New System.Drawing.Point(95, 142)
        Me.txtodemesekli.Name = "txtodemesekli"
        Me.txtodemesekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtodemesekli.Properties.Items.AddRange(New Object() {"Vadeli", "Nakit", "Kredi Kartı", "Çek", "Senet", "EFT & Havale"})
        Me.txtodemesekli.Size = New System.Drawing.Size(147, 22)
        Me.txtodemesekli.TabIndex = 5
        '
        'txtteslimatsekli
        '
        Me.txtteslimatsekli.EditValue = ""
        Me.txtteslimatsekli.EnterMoveNextControl = True
        Me.txtteslimatsekli.Location = New System.Drawing.Point(95, 168)
        Me.txtteslimatsekli.Name = "txtteslimatsekli"
        Me.txtteslimatsekli.Properties.AutoHeight = False
        EditorButtonImageOptions27.Image = Global.LanroTia.My.Resources.Resources.refreshallpivottable_16x16
        Me.txtteslimatsekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Yenile", -1, True, True, False, EditorButtonImageOptions27, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, SerializableAppearanceObject108, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtteslimatsekli.Properties.MaxLength = 50
        Me.txtteslimatsekli.Properties.NullText = ""
        Me.txtteslimatsekli.Size = New System.Drawing.Size(147, 20)
        Me.txtteslimatsekli.TabIndex = 6
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(259, 41)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl14.TabIndex = 42
        Me.LabelControl14.Text = "Müşteri Ünvanı"
        '
        'txtIrsFisFatTar
        '
        Me.txtIrsFisFatTar.EditValue = Nothing
        Me.txtIrsFisFatTar.EnterMoveNextControl = True
        Me.txtIrsFisFatTar.Location = New System.Drawing.Point(336, 142)
        Me.txtIrsFisFatTar.MaximumSize = New System.Drawing.Size(0, 20)
        Me.txtIrsFisFatTar.MenuManager = Me.BarManager1
        Me.txtIrsFisFatTar.MinimumSize = New System.Drawing.Size(147, 20)
        Me.txtIrsFisFatTar.Name = "txtIrsFisFatTar"
        Me.txtIrsFisFatTar.Properties.AutoHeight = False
        EditorButtonImageOptions28.Image = CType(resources.GetObject("EditorButtonImageOptions33.Image"), System.Drawing.Image)
        Me.txtIrsFisFatTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions28, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, SerializableAppearanceObject112, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisFatTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisFatTar.Properties.DisplayFormat.FormatString = ""
        Me.txtIrsFisFatTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisFatTar.Properties.EditFormat.FormatString = ""
        Me.txtIrsFisFatTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisFatTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisFatTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtIrsFisFatTar.Properties.MaxLength = 10
        Me.txtIrsFisFatTar.Size = New System.Drawing.Size(147, 20)
        Me.txtIrsFisFatTar.TabIndex = 15
        '
        'txtIrsFisVadeTar
        '
        Me.txtIrsFisVadeTar.EditValue = Nothing
        Me.txtIrsFisVadeTar.EnterMoveNextControl = True
        Me.txtIrsFisVadeTar.Location = New System.Drawing.Point(95, 116)
        Me.txtIrsFisVadeTar.MaximumSize = New System.Drawing.Size(147, 20)
        Me.txtIrsFisVadeTar.MenuManager = Me.BarManager1
        Me.txtIrsFisVadeTar.MinimumSize = New System.Drawing.Size(147, 20)
        Me.txtIrsFisVadeTar.Name = "txtIrsFisVadeTar"
        Me.txtIrsFisVadeTar.Properties.AutoHeight = False
        EditorButtonImageOptions29.Image = Global.LanroTia.My.Resources.Resources.adateoccurring_16x16
        EditorButtonImageOptions30.Image = Global.LanroTia.My.Resources.Resources.apply_16x163
        Me.txtIrsFisVadeTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions29, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject113, SerializableAppearanceObject114, SerializableAppearanceObject115, SerializableAppearanceObject116, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions30, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject117, SerializableAppearanceObject118, SerializableAppearanceObject119, SerializableAppearanceObject120, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisVadeTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisVadeTar.Properties.DisplayFormat.FormatString = ""
        Me.txtIrsFisVadeTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisVadeTar.Properties.EditFormat.FormatString = ""
        Me.txtIrsFisVadeTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisVadeTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisVadeTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtIrsFisVadeTar.Properties.MaxLength = 10
        Me.txtIrsFisVadeTar.Size = New System.Drawing.Size(147, 20)
        Me.txtIrsFisVadeTar.TabIndex = 4
        '
        'txtIrsFisCarKod
        '
        Me.txtIrsFisCarKod.EnterMoveNextControl = True
        Me.txtIrsFisCarKod.Location = New System.Drawing.Point(336, 12)
        Me.txtIrsFisCarKod.MaximumSize = New System.Drawing.Size(300, 0)
        Me.txtIrsFisCarKod.MinimumSize = New System.Drawing.Size(300, 0)
        Me.txtIrsFisCarKod.Name = "txtIrsFisCarKod"
        EditorButtonImageOptions31.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions31.SvgImageSize = New System.Drawing.Size(23, 23)
        EditorButtonImageOptions31.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisCarKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 23, True, True, False, EditorButtonImageOptions31, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject121, SerializableAppearanceObject122, SerializableAppearanceObject123, SerializableAppearanceObject124, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisCarKod.Size = New System.Drawing.Size(300, 22)
        Me.txtIrsFisCarKod.TabIndex = 7
        '
        'LabelControl123
        '
        Me.LabelControl123.Location = New System.Drawing.Point(259, 93)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl123.TabIndex = 41
        Me.LabelControl123.Text = "TC. Kimlik No"
        '
        'LabelControl122
        '
        Me.LabelControl122.Location = New System.Drawing.Point(499, 67)
        Me.LabelControl122.Name = "LabelControl122"
        Me.LabelControl122.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl122.TabIndex = 40
        Me.LabelControl122.Text = "Vergi No"
        '
        'LabelControl121
        '
        Me.LabelControl121.Location = New System.Drawing.Point(259, 67)
        Me.LabelControl121.Name = "LabelControl121"
        Me.LabelControl121.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl121.TabIndex = 39
        Me.LabelControl121.Text = "Vergi Dairesi"
        '
        'LabelControl118
        '
        Me.LabelControl118.Location = New System.Drawing.Point(499, 93)
        Me.LabelControl118.Name = "LabelControl118"
        Me.LabelControl118.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl118.TabIndex = 38
        Me.LabelControl118.Text = "Saat"
        '
        'LabelControl119
        '
        Me.LabelControl119.Location = New System.Drawing.Point(259, 119)
        Me.LabelControl119.Name = "LabelControl119"
        Me.LabelControl119.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl119.TabIndex = 37
        Me.LabelControl119.Text = "Fatura No"
        '
        'LabelControl120
        '
        Me.LabelControl120.Location = New System.Drawing.Point(257, 145)
        Me.LabelControl120.Name = "LabelControl120"
        Me.LabelControl120.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl120.TabIndex = 36
        Me.LabelControl120.Text = "Fatura Tarihi"
        '
        'LabelControl116
        '
        Me.LabelControl116.Location = New System.Drawing.Point(259, 15)
        Me.LabelControl116.Name = "LabelControl116"
        Me.LabelControl116.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl116.TabIndex = 34
        Me.LabelControl116.Text = "Müşteri Kodu"
        '
        'LabelControl115
        '
        Me.LabelControl115.Location = New System.Drawing.Point(9, 119)
        Me.LabelControl115.Name = "LabelControl115"
        Me.LabelControl115.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl115.TabIndex = 33
        Me.LabelControl115.Text = "Termin Tarihi"
        '
        'LabelControl114
        '
        Me.LabelControl114.Location = New System.Drawing.Point(9, 93)
        Me.LabelControl114.Name = "LabelControl114"
        Me.LabelControl114.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl114.TabIndex = 32
        Me.LabelControl114.Text = "Evrak No"
        '
        'LabelControl111
        '
        Me.LabelControl111.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl111.Name = "LabelControl111"
        Me.LabelControl111.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl111.TabIndex = 31
        Me.LabelControl111.Text = "B. İşlem No"
        '
        'LabelControl110
        '
        Me.LabelControl110.Location = New System.Drawing.Point(10, 41)
        Me.LabelControl110.Name = "LabelControl110"
        Me.LabelControl110.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl110.TabIndex = 30
        Me.LabelControl110.Text = "İrsaliye No"
        '
        'LabelControl109
        '
        Me.LabelControl109.Location = New System.Drawing.Point(10, 15)
        Me.LabelControl109.Name = "LabelControl109"
        Me.LabelControl109.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl109.TabIndex = 29
        Me.LabelControl109.Text = "İrsaliye Tarihi"
        '
        'txtIrsFisTcKimlikNo
        '
        Me.txtIrsFisTcKimlikNo.EnterMoveNextControl = True
        Me.txtIrsFisTcKimlikNo.Location = New System.Drawing.Point(336, 90)
        Me.txtIrsFisTcKimlikNo.MenuManager = Me.BarManager1
        Me.txtIrsFisTcKimlikNo.Name = "txtIrsFisTcKimlikNo"
        Me.txtIrsFisTcKimlikNo.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisTcKimlikNo.TabIndex = 11
        '
        'txtIrsFisVerHesaNo
        '
        Me.txtIrsFisVerHesaNo.EnterMoveNextControl = True
        Me.txtIrsFisVerHesaNo.Location = New System.Drawing.Point(574, 64)
        Me.txtIrsFisVerHesaNo.MenuManager = Me.BarManager1
        Me.txtIrsFisVerHesaNo.Name = "txtIrsFisVerHesaNo"
        Me.txtIrsFisVerHesaNo.Size = New System.Drawing.Size(190, 22)
        Me.txtIrsFisVerHesaNo.TabIndex = 10
        '
        'txtIrsFisVerDaire
        '
        Me.txtIrsFisVerDaire.EnterMoveNextControl = True
        Me.txtIrsFisVerDaire.Location = New System.Drawing.Point(336, 64)
        Me.txtIrsFisVerDaire.MenuManager = Me.BarManager1
        Me.txtIrsFisVerDaire.Name = "txtIrsFisVerDaire"
        Me.txtIrsFisVerDaire.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisVerDaire.TabIndex = 9
        '
        'txtsirket
        '
        Me.txtsirket.Location = New System.Drawing.Point(825, 142)
        Me.txtsirket.MenuManager = Me.BarManager1
        Me.txtsirket.Name = "txtsirket"
        Me.txtsirket.Properties.Caption = "CheckEdit1"
        Me.txtsirket.Size = New System.Drawing.Size(112, 20)
        Me.txtsirket.TabIndex = 26
        Me.txtsirket.Visible = False
        '
        'txtIrsFisFatKont
        '
        Me.txtIrsFisFatKont.EnterMoveNextControl = True
        Me.txtIrsFisFatKont.Location = New System.Drawing.Point(770, 116)
        Me.txtIrsFisFatKont.Name = "txtIrsFisFatKont"
        Me.txtIrsFisFatKont.Properties.Caption = "Faturalaşabilir mi?"
        Me.txtIrsFisFatKont.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisFatKont.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisFatKont.TabIndex = 21
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureEdit1.Location = New System.Drawing.Point(825, 5)
        Me.PictureEdit1.MaximumSize = New System.Drawing.Size(160, 0)
        Me.PictureEdit1.MenuManager = Me.BarManager1
        Me.PictureEdit1.MinimumSize = New System.Drawing.Size(160, 0)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowFocused = False
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ReadOnly = True
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.ShowMenu = False
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(160, 0)
        Me.PictureEdit1.TabIndex = 20
        '
        'txtFatFisIptalFlag
        '
        Me.txtFatFisIptalFlag.Enabled = False
        Me.txtFatFisIptalFlag.EnterMoveNextControl = True
        Me.txtFatFisIptalFlag.Location = New System.Drawing.Point(770, 90)
        Me.txtFatFisIptalFlag.Name = "txtFatFisIptalFlag"
        Me.txtFatFisIptalFlag.Properties.Caption = "İptal İrsaliye"
        Me.txtFatFisIptalFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtFatFisIptalFlag.Size = New System.Drawing.Size(120, 20)
        Me.txtFatFisIptalFlag.TabIndex = 20
        '
        'txtIrsFisKdvDahilFlag
        '
        Me.txtIrsFisKdvDahilFlag.EnterMoveNextControl = True
        Me.txtIrsFisKdvDahilFlag.Location = New System.Drawing.Point(770, 64)
        Me.txtIrsFisKdvDahilFlag.Name = "txtIrsFisKdvDahilFlag"
        Me.txtIrsFisKdvDahilFlag.Properties.Caption = "Kdv Dahil"
        Me.txtIrsFisKdvDahilFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvDahilFlag.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisKdvDahilFlag.TabIndex = 19
        '
        'txtIrsFisBasFlag
        '
        Me.txtIrsFisBasFlag.EnterMoveNextControl = True
        Me.txtIrsFisBasFlag.Location = New System.Drawing.Point(770, 38)
        Me.txtIrsFisBasFlag.Name = "txtIrsFisBasFlag"
        Me.txtIrsFisBasFlag.Properties.Caption = "Yazdırıldı"
        Me.txtIrsFisBasFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisBasFlag.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisBasFlag.TabIndex = 18
        '
        'txtIrsFisFatNo
        '
        Me.txtIrsFisFatNo.EnterMoveNextControl = True
        Me.txtIrsFisFatNo.Location = New System.Drawing.Point(336, 116)
        Me.txtIrsFisFatNo.MaximumSize = New System.Drawing.Size(147, 0)
        Me.txtIrsFisFatNo.MinimumSize = New System.Drawing.Size(147, 0)
        Me.txtIrsFisFatNo.Name = "txtIrsFisFatNo"
        EditorButtonImageOptions32.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions32.SvgImageSize = New System.Drawing.Size(23, 23)
        EditorButtonImageOptions32.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisFatNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 23, True, True, False, EditorButtonImageOptions32, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject125, SerializableAppearanceObject126, SerializableAppearanceObject127, SerializableAppearanceObject128, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisFatNo.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisFatNo.TabIndex = 13
        '
        'txtIrsFisKapFlag
        '
        Me.txtIrsFisKapFlag.EnterMoveNextControl = True
        Me.txtIrsFisKapFlag.Location = New System.Drawing.Point(770, 12)
        Me.txtIrsFisKapFlag.MaximumSize = New System.Drawing.Size(120, 0)
        Me.txtIrsFisKapFlag.MenuManager = Me.BarManager1
        Me.txtIrsFisKapFlag.MinimumSize = New System.Drawing.Size(120, 0)
        Me.txtIrsFisKapFlag.Name = "txtIrsFisKapFlag"
        Me.txtIrsFisKapFlag.Properties.Caption = "Kapalı İrsaliye"
        Me.txtIrsFisKapFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKapFlag.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisKapFlag.TabIndex = 17
        '
        'txtIrsFisCarUnvan
        '
        Me.txtIrsFisCarUnvan.EnterMoveNextControl = True
        Me.txtIrsFisCarUnvan.Location = New System.Drawing.Point(336, 38)
        Me.txtIrsFisCarUnvan.MenuManager = Me.BarManager1
        Me.txtIrsFisCarUnvan.Name = "txtIrsFisCarUnvan"
        EditorButtonImageOptions33.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions33.SvgImageSize = New System.Drawing.Size(23, 23)
        EditorButtonImageOptions33.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisCarUnvan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 23, True, True, False, EditorButtonImageOptions33, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject129, SerializableAppearanceObject130, SerializableAppearanceObject131, SerializableAppearanceObject132, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisCarUnvan.Size = New System.Drawing.Size(428, 22)
        Me.txtIrsFisCarUnvan.TabIndex = 8
        '
        'txtIrsFisEvrakNo3
        '
        Me.txtIrsFisEvrakNo3.EnterMoveNextControl = True
        Me.txtIrsFisEvrakNo3.Location = New System.Drawing.Point(95, 90)
        Me.txtIrsFisEvrakNo3.Name = "txtIrsFisEvrakNo3"
        Me.txtIrsFisEvrakNo3.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisEvrakNo3.TabIndex = 3
        '
        'txtIrsFisSaat
        '
        Me.txtIrsFisSaat.EditValue = Nothing
        Me.txtIrsFisSaat.EnterMoveNextControl = True
        Me.txtIrsFisSaat.Location = New System.Drawing.Point(574, 90)
        Me.txtIrsFisSaat.MinimumSize = New System.Drawing.Size(147, 0)
        Me.txtIrsFisSaat.Name = "txtIrsFisSaat"
        Me.txtIrsFisSaat.Properties.Appearance.Image = CType(resources.GetObject("txtIrsFisSaat.Properties.Appearance.Image"), System.Drawing.Image)
        Me.txtIrsFisSaat.Properties.Appearance.Options.UseImage = True
        EditorButtonImageOptions34.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions34.SvgImageSize = New System.Drawing.Size(23, 23)
        EditorButtonImageOptions34.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisSaat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", 23, True, True, False, EditorButtonImageOptions34, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject133, SerializableAppearanceObject134, SerializableAppearanceObject135, SerializableAppearanceObject136, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisSaat.Properties.DisplayFormat.FormatString = "t"
        Me.txtIrsFisSaat.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisSaat.Properties.EditFormat.FormatString = "t"
        Me.txtIrsFisSaat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisSaat.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.txtIrsFisSaat.Properties.MaskSettings.Set("mask", "t")
        Me.txtIrsFisSaat.Properties.TouchUIMaxValue = New Date(2019, 1, 7, 23, 59, 0, 0)
        Me.txtIrsFisSaat.Size = New System.Drawing.Size(190, 22)
        Me.txtIrsFisSaat.TabIndex = 12
        '
        'txtIrsFisEvrakNo2
        '
        Me.txtIrsFisEvrakNo2.EnterMoveNextControl = True
        Me.txtIrsFisEvrakNo2.Location = New System.Drawing.Point(95, 64)
        Me.txtIrsFisEvrakNo2.Name = "txtIrsFisEvrakNo2"
        Me.txtIrsFisEvrakNo2.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisEvrakNo2.TabIndex = 2
        '
        'txtIrsFisEvrakNo
        '
        Me.txtIrsFisEvrakNo.EnterMoveNextControl = True
        Me.txtIrsFisEvrakNo.Location = New System.Drawing.Point(95, 38)
        Me.txtIrsFisEvrakNo.MenuManager = Me.BarManager1
        Me.txtIrsFisEvrakNo.Name = "txtIrsFisEvrakNo"
        Me.txtIrsFisEvrakNo.Size = New System.Drawing.Size(147, 22)
        Me.txtIrsFisEvrakNo.TabIndex = 1
        '
        'txtIrsFisTar
        '
        Me.txtIrsFisTar.EditValue = Nothing
        Me.txtIrsFisTar.EnterMoveNextControl = True
        Me.txtIrsFisTar.Location = New System.Drawing.Point(95, 12)
        Me.txtIrsFisTar.MaximumSize = New System.Drawing.Size(147, 20)
        Me.txtIrsFisTar.MenuManager = Me.BarManager1
        Me.txtIrsFisTar.MinimumSize = New System.Drawing.Size(147, 20)
        Me.txtIrsFisTar.Name = "txtIrsFisTar"
        Me.txtIrsFisTar.Properties.AutoHeight = False
        EditorButtonImageOptions35.Image = Global.LanroTia.My.Resources.Resources.adateoccurring_16x16
        Me.txtIrsFisTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions35, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject137, SerializableAppearanceObject138, SerializableAppearanceObject139, SerializableAppearanceObject140, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisTar.Properties.DisplayFormat.FormatString = ""
        Me.txtIrsFisTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisTar.Properties.EditFormat.FormatString = ""
        Me.txtIrsFisTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtIrsFisTar.Properties.MaxLength = 10
        Me.txtIrsFisTar.Size = New System.Drawing.Size(147, 20)
        Me.txtIrsFisTar.TabIndex = 0
        '
        'tabEkBilgiler
        '
        Me.tabEkBilgiler.Controls.Add(Me.LabelControl105)
        Me.tabEkBilgiler.Controls.Add(Me.GroupControl13)
        Me.tabEkBilgiler.Controls.Add(Me.GroupControl14)
        Me.tabEkBilgiler.Controls.Add(Me.LabelControl104)
        Me.tabEkBilgiler.Controls.Add(Me.LabelControl103)
        Me.tabEkBilgiler.Controls.Add(Me.txtIrsFisMasMer)
        Me.tabEkBilgiler.Controls.Add(Me.txtIrsFisPartiKod)
        Me.tabEkBilgiler.Controls.Add(Me.txIrsFisOdemeKod)
        Me.tabEkBilgiler.ImageOptions.Image = Global.LanroTia.My.Resources.Resources.info_16x16
        Me.tabEkBilgiler.Name = "tabEkBilgiler"
        Me.tabEkBilgiler.Size = New System.Drawing.Size(1648, 200)
        Me.tabEkBilgiler.Text = "&Ek Bilgileri"
        '
        'LabelControl105
        '
        Me.LabelControl105.Location = New System.Drawing.Point(11, 70)
        Me.LabelControl105.Name = "LabelControl105"
        Me.LabelControl105.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl105.TabIndex = 14
        Me.LabelControl105.Text = "Masraf Merkezi"
        '
        'GroupControl13
        '
        Me.GroupControl13.CaptionImageOptions.Image = Global.LanroTia.My.Resources.Resources.publicfix_16x16
        Me.GroupControl13.Controls.Add(Me.lblozkod3)
        Me.GroupControl13.Controls.Add(Me.lblozkod2)
        Me.GroupControl13.Controls.Add(Me.lblozkod1)
        Me.GroupControl13.Controls.Add(Me.txtIrsFisOzKod3)
        Me.GroupControl13.Controls.Add(Me.txtIrsFisOzKod2)
        Me.GroupControl13.Controls.Add(Me.txtIrsFisOzKod1)
        Me.GroupControl13.Location = New System.Drawing.Point(309, 10)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(286, 105)
        Me.GroupControl13.TabIndex = 3
        Me.GroupControl13.Text = "Özel Kodlar"
        '
        'lblozkod3
        '
        Me.lblozkod3.Location = New System.Drawing.Point(6, 80)
        Me.lblozkod3.Name = "lblozkod3"
        Me.lblozkod3.Size = New System.Drawing.Size(51, 13)
        Me.lblozkod3.TabIndex = 14
        Me.lblozkod3.Text = "Özel Kod 3"
        '
        'lblozkod2
        '
        Me.lblozkod2.Location = New System.Drawing.Point(6, 56)
        Me.lblozkod2.Name = "lblozkod2"
        Me.lblozkod2.Size = New System.Drawing.Size(51, 13)
        Me.lblozkod2.TabIndex = 13
        Me.lblozkod2.Text = "Özel Kod 2"
        '
        'lblozkod1
        '
        Me.lblozkod1.Location = New System.Drawing.Point(6, 30)
        Me.lblozkod1.Name = "lblozkod1"
        Me.lblozkod1.Size = New System.Drawing.Size(51, 13)
        Me.lblozkod1.TabIndex = 12
        Me.lblozkod1.Text = "Özel Kod 1"
        '
        'txtIrsFisOzKod3
        '
        Me.txtIrsFisOzKod3.EnterMoveNextControl = True
        Me.txtIrsFisOzKod3.Location = New System.Drawing.Point(81, 77)
        Me.txtIrsFisOzKod3.Name = "txtIrsFisOzKod3"
        EditorButtonImageOptions36.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions36.SvgImageSize = New System.Drawing.Size(22, 22)
        EditorButtonImageOptions36.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisOzKod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 22, True, True, False, EditorButtonImageOptions36, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject141, SerializableAppearanceObject142, SerializableAppearanceObject143, SerializableAppearanceObject144, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisOzKod3.Size = New System.Drawing.Size(200, 22)
        Me.txtIrsFisOzKod3.TabIndex = 2
        Me.txtIrsFisOzKod3.Tag = "3"
        '
        'txtIrsFisOzKod2
        '
        Me.txtIrsFisOzKod2.EnterMoveNextControl = True
        Me.txtIrsFisOzKod2.Location = New System.Drawing.Point(81, 53)
        Me.txtIrsFisOzKod2.Name = "txtIrsFisOzKod2"
        EditorButtonImageOptions37.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions37.SvgImageSize = New System.Drawing.Size(22, 22)
        EditorButtonImageOptions37.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisOzKod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 22, True, True, False, EditorButtonImageOptions37, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject145, SerializableAppearanceObject146, SerializableAppearanceObject147, SerializableAppearanceObject148, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisOzKod2.Size = New System.Drawing.Size(200, 22)
        Me.txtIrsFisOzKod2.TabIndex = 1
        Me.txtIrsFisOzKod2.Tag = "2"
        '
        'txtIrsFisOzKod1
        '
        Me.txtIrsFisOzKod1.EnterMoveNextControl = True
        Me.txtIrsFisOzKod1.Location = New System.Drawing.Point(81, 27)
        Me.txtIrsFisOzKod1.MenuManager = Me.BarManager1
        Me.txtIrsFisOzKod1.Name = "txtIrsFisOzKod1"
        EditorButtonImageOptions38.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions38.SvgImageSize = New System.Drawing.Size(22, 22)
        EditorButtonImageOptions38.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisOzKod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 22, True, True, False, EditorButtonImageOptions38, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject149, SerializableAppearanceObject150, SerializableAppearanceObject151, SerializableAppearanceObject152, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisOzKod1.Size = New System.Drawing.Size(200, 22)
        Me.txtIrsFisOzKod1.TabIndex = 0
        Me.txtIrsFisOzKod1.Tag = "1"
        '
        'GroupControl14
        '
        Me.GroupControl14.CaptionImageOptions.Image = Global.LanroTia.My.Resources.Resources.info_16x16
        Me.GroupControl14.Controls.Add(Me.LabelControl113)
        Me.GroupControl14.Controls.Add(Me.LabelControl112)
        Me.GroupControl14.Controls.Add(Me.txtIrsFisDisKod)
        Me.GroupControl14.Controls.Add(Me.txtIrsFisDisTip)
        Me.GroupControl14.Location = New System.Drawing.Point(601, 10)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(282, 105)
        Me.GroupControl14.TabIndex = 4
        Me.GroupControl14.Text = "Dış Ticaret Bilgileri"
        Me.GroupControl14.Visible = False
        '
        'LabelControl113
        '
        Me.LabelControl113.Location = New System.Drawing.Point(8, 53)
        Me.LabelControl113.Name = "LabelControl113"
        Me.LabelControl113.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl113.TabIndex = 14
        Me.LabelControl113.Text = "Dosya Kodu"
        '
        'LabelControl112
        '
        Me.LabelControl112.Location = New System.Drawing.Point(8, 29)
        Me.LabelControl112.Name = "LabelControl112"
        Me.LabelControl112.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl112.TabIndex = 13
        Me.LabelControl112.Text = "Dosya Tipi"
        '
        'txtIrsFisDisKod
        '
        Me.txtIrsFisDisKod.EnterMoveNextControl = True
        Me.txtIrsFisDisKod.Location = New System.Drawing.Point(92, 50)
        Me.txtIrsFisDisKod.Name = "txtIrsFisDisKod"
        EditorButtonImageOptions39.HAlignment = DevExpress.Utils.HorzAlignment.Default
        EditorButtonImageOptions39.SvgImageSize = New System.Drawing.Size(22, 22)
        EditorButtonImageOptions39.VAlignment = DevExpress.Utils.VertAlignment.Default
        Me.txtIrsFisDisKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 22, True, True, False, EditorButtonImageOptions39, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject153, SerializableAppearanceObject154, SerializableAppearanceObject155, SerializableAppearanceObject156, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisDisKod.Properties.ReadOnly = True
        Me.txtIrsFisDisKod.Size = New System.Drawing.Size(183, 22)
        Me.txtIrsFisDisKod.TabIndex = 1
        '
        'txtIrsFisDisTip
        '
        Me.txtIrsFisDisTip.EnterMoveNextControl = True
        Me.txtIrsFisDisTip.Location = New System.Drawing.Point(92, 26)
        Me.txtIrsFisDisTip.Name = "txtIrsFisDisTip"
        Me.txtIrsFisDisTip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisDisTip.Properties.ReadOnly = True
        Me.txtIrsFisDisTip.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtIrsFisDisTip.Size = New System.Drawing.Size(183, 22)
        Me.txtIrsFisDisTip.TabIndex = 0
    End Sub

End Class
