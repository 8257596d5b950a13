Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions118 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject797 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject798 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject799 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject800 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions119 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject801 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject802 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject803 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject804 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions120 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject805 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject806 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject807 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject808 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions121 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject809 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject810 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject811 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject812 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions122 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject813 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject814 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject815 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject816 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions123 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject817 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject818 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject819 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject820 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions124 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject821 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject822 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject823 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject824 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions125 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject825 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject826 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject827 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject828 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim ButtonsPanelControl1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim EditorButtonImageOptions126 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject829 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject830 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject831 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject832 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions127 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject833 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject834 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject835 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject836 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions128 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject837 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject838 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject839 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject840 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions129 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject841 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject842 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject843 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject844 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtTasiyiciKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions118, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject797, SerializableAppearanceObject798, SerializableAppearanceObject799, SerializableAppearanceObject800, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtTasiyiciKod.Properties.MaxLength = 80
        Me.txtTasiyiciKod.Size = New System.Drawing.Size(200, 22)
        Me.txtTasiyiciKod.TabIndex = 0
        Me.LabelControl132.Location = New System.Drawing.Point(5, 114)
        Me.LabelControl132.Name = "LabelControl132"
        Me.LabelControl132.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl132.TabIndex = 0
        Me.LabelControl132.Text = "Vergi / Kimlik No"
        Me.LabelControl133.Location = New System.Drawing.Point(5, 88)
        Me.LabelControl133.Name = "LabelControl133"
        Me.LabelControl133.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl133.TabIndex = 0
        Me.LabelControl133.Text = "Vergi / Kimlik Tipi"
        Me.LabelControl134.Location = New System.Drawing.Point(5, 62)
        Me.LabelControl134.Name = "LabelControl134"
        Me.LabelControl134.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl134.TabIndex = 0
        Me.LabelControl134.Text = "Taşıyıcı Ünvanı"
        Me.LabelControl135.Location = New System.Drawing.Point(5, 35)
        Me.LabelControl135.Name = "LabelControl135"
        Me.LabelControl135.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl135.TabIndex = 0
        Me.LabelControl135.Text = "Taşıyıcı Kodu"
        Me.txtVergiKimlikTipi.EnterMoveNextControl = True
        Me.txtVergiKimlikTipi.Location = New System.Drawing.Point(120, 85)
        Me.txtVergiKimlikTipi.Name = "txtVergiKimlikTipi"
        Me.txtVergiKimlikTipi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVergiKimlikTipi.Properties.Items.AddRange(New Object() {"0 - Vergi Hesap No", "1 - T.C. Kimlik No"})
        Me.txtVergiKimlikTipi.Properties.MaxLength = 80
        Me.txtVergiKimlikTipi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtVergiKimlikTipi.Size = New System.Drawing.Size(200, 22)
        Me.txtVergiKimlikTipi.TabIndex = 2
        '
        'tabDovizBilgileri
        '
        Me.tabDovizBilgileri.Controls.Add(Me.LabelControl106)
        Me.tabDovizBilgileri.Controls.Add(Me.txtIrsFisDovKod)
        Me.tabDovizBilgileri.Controls.Add(Me.LabelControl107)
        Me.tabDovizBilgileri.Controls.Add(Me.txtIrsFisDovTar)
        Me.tabDovizBilgileri.Controls.Add(Me.txtIrsFisDovTur)
        Me.tabDovizBilgileri.Controls.Add(Me.LabelControl108)
        Me.tabDovizBilgileri.Controls.Add(Me.LabelControl136)
        Me.tabDovizBilgileri.Controls.Add(Me.txtIrsFisDovKur)
        Me.tabDovizBilgileri.Controls.Add(Me.GroupControl3)
        Me.tabDovizBilgileri.Controls.Add(Me.txtIrsFisGenDovTop)
        Me.tabDovizBilgileri.Controls.Add(Me.LabelControl39)
        Me.tabDovizBilgileri.ImageOptions.Image = My.Resources.Resources.formatnumbercurrency_16x16
        Me.tabDovizBilgileri.Name = "tabDovizBilgileri"
        Me.tabDovizBilgileri.Size = New System.Drawing.Size(1648, 200)
        Me.tabDovizBilgileri.Text = "&Döviz Bilgileri"
        '
        'LabelControl106
        '
        Me.LabelControl106.Location = New System.Drawing.Point(13, 14)
        Me.LabelControl106.Name = "LabelControl106"
        Me.LabelControl106.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl106.TabIndex = 2000000052
        Me.LabelControl106.Text = "Tarih"
        '
        'txtIrsFisDovKod
        '
        Me.txtIrsFisDovKod.EnterMoveNextControl = True
        Me.txtIrsFisDovKod.Location = New System.Drawing.Point(85, 37)
        Me.txtIrsFisDovKod.Name = "txtIrsFisDovKod"
        Me.txtIrsFisDovKod.Properties.AutoHeight = False
        EditorButtonImageOptions120.Image = My.Resources.Resources.apply_16x16
        Me.txtIrsFisDovKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions119, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject801, SerializableAppearanceObject802, SerializableAppearanceObject803, SerializableAppearanceObject804, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions120, New DevExpress.Utils.KeyShortcut(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject805, SerializableAppearanceObject806, SerializableAppearanceObject807, SerializableAppearanceObject808, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisDovKod.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisDovKod.TabIndex = 1
        '
        'LabelControl107
        '
        Me.LabelControl107.Location = New System.Drawing.Point(13, 92)
        Me.LabelControl107.Name = "LabelControl107"
        Me.LabelControl107.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl107.TabIndex = 2000000053
        Me.LabelControl107.Text = "Döviz Kuru"
        '
        'txtIrsFisDovTar
        '
        Me.txtIrsFisDovTar.EditValue = Nothing
        Me.txtIrsFisDovTar.EnterMoveNextControl = True
        Me.txtIrsFisDovTar.Location = New System.Drawing.Point(85, 11)
        Me.txtIrsFisDovTar.Name = "txtIrsFisDovTar"
        Me.txtIrsFisDovTar.Properties.AutoHeight = False
        EditorButtonImageOptions121.Image = My.Resources.Resources.adateoccurring_16x16
        Me.txtIrsFisDovTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions121, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject809, SerializableAppearanceObject810, SerializableAppearanceObject811, SerializableAppearanceObject812, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisDovTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisDovTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisDovTar.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisDovTar.TabIndex = 0
        '
        'txtIrsFisDovTur
        '
        Me.txtIrsFisDovTur.EnterMoveNextControl = True
        Me.txtIrsFisDovTur.Location = New System.Drawing.Point(85, 63)
        Me.txtIrsFisDovTur.Name = "txtIrsFisDovTur"
        Me.txtIrsFisDovTur.Properties.AutoHeight = False
        EditorButtonImageOptions123.Image = My.Resources.Resources.apply_16x161
        Me.txtIrsFisDovTur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions122, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject813, SerializableAppearanceObject814, SerializableAppearanceObject815, SerializableAppearanceObject816, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions123, New DevExpress.Utils.KeyShortcut(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject817, SerializableAppearanceObject818, SerializableAppearanceObject819, SerializableAppearanceObject820, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisDovTur.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisDovTur.TabIndex = 2
        '
        'LabelControl108
        '
        Me.LabelControl108.Location = New System.Drawing.Point(13, 66)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl108.TabIndex = 2000000054
        Me.LabelControl108.Text = "Döviz Türü"
        '
        'LabelControl136
        '
        Me.LabelControl136.Location = New System.Drawing.Point(13, 40)
        Me.LabelControl136.Name = "LabelControl136"
        Me.LabelControl136.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl136.TabIndex = 2000000055
        Me.LabelControl136.Text = "Döviz Kodu"
        '
        'txtIrsFisDovKur
        '
        Me.txtIrsFisDovKur.EnterMoveNextControl = True
        Me.txtIrsFisDovKur.Location = New System.Drawing.Point(85, 89)
        Me.txtIrsFisDovKur.Name = "txtIrsFisDovKur"
        Me.txtIrsFisDovKur.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisDovKur.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisDovKur.Properties.AutoHeight = False
        EditorButtonImageOptions125.Image = My.Resources.Resources.apply_16x162
        Me.txtIrsFisDovKur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions124, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject821, SerializableAppearanceObject822, SerializableAppearanceObject823, SerializableAppearanceObject824, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions125, New DevExpress.Utils.KeyShortcut(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject825, SerializableAppearanceObject826, SerializableAppearanceObject827, SerializableAppearanceObject828, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisDovKur.Properties.DisplayFormat.FormatString = "N5"
        Me.txtIrsFisDovKur.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisDovKur.Properties.EditFormat.FormatString = "N5"
        Me.txtIrsFisDovKur.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisDovKur.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisDovKur.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisDovKur.Properties.MaskSettings.Set("mask", "N5")
        Me.txtIrsFisDovKur.Properties.NullText = "0,00000"
        Me.txtIrsFisDovKur.Size = New System.Drawing.Size(120, 20)
        Me.txtIrsFisDovKur.TabIndex = 3
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionImageOptions.Image = My.Resources.Resources.formatnumbercurrency_16x161
        Me.GroupControl3.Controls.Add(Me.GridControl5)
        ButtonsPanelControl1.Image = My.Resources.Resources.exportfile_16x16
        Me.GroupControl3.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Dışa Ver", True, ButtonsPanelControl1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.GroupControl3.CustomHeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl3.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.GroupControl3.Location = New System.Drawing.Point(211, 14)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(377, 123)
        Me.GroupControl3.TabIndex = 5
        Me.GroupControl3.Text = "Döviz Bilgileri"
        '
        'GridControl5
        '
        Me.GridControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl5.Location = New System.Drawing.Point(0, 24)
        Me.GridControl5.MainView = Me.GridViewDovizBilgileri
        Me.GridControl5.Name = "GridControl5"
        Me.GridControl5.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2, Me.RepositoryItemButtonEdit4, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemLookUpEdit3, Me.RepositoryItemDateEdit3, Me.RepositoryItemButtonEdit7, Me.RepositoryItemComboBox2, Me.RepositoryItemButtonEdit8, Me.RepositoryItemLookUpEdit4, Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemButtonEdit5, Me.RepositoryItemButtonEdit9, Me.RepositoryItemButtonEdit10, Me.RepositoryItemDateEdit2, Me.RepositoryItemButtonEdit6})
        Me.GridControl5.Size = New System.Drawing.Size(377, 99)
        Me.GridControl5.TabIndex = 0
        Me.GridControl5.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDovizBilgileri})
        '
        'GridViewDovizBilgileri
        '
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.MediumBlue
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewDovizBilgileri.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewDovizBilgileri.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewDovizBilgileri.Appearance.OddRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDovizBilgileri.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDovizBilgileri.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.GridViewDovizBilgileri.ColumnPanelRowHeight = 25
        Me.GridViewDovizBilgileri.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colIRSHARKDVTUTAR, Me.colIRSHARINDTOP, Me.colDovKod, Me.colDovKur, Me.colDovTutar})
        Me.GridViewDovizBilgileri.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFullFocus
        Me.GridViewDovizBilgileri.GridControl = Me.GridControl5
        Me.GridViewDovizBilgileri.IndicatorWidth = 40
        Me.GridViewDovizBilgileri.Name = "GridViewDovizBilgileri"
        Me.GridViewDovizBilgileri.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewDovizBilgileri.OptionsBehavior.Editable = False
        Me.GridViewDovizBilgileri.OptionsCustomization.AllowFilter = False
        Me.GridViewDovizBilgileri.OptionsCustomization.AllowGroup = False
        Me.GridViewDovizBilgileri.OptionsCustomization.AllowSort = False
        Me.GridViewDovizBilgileri.OptionsFind.AllowFindPanel = False
        Me.GridViewDovizBilgileri.OptionsMenu.EnableColumnMenu = False
        Me.GridViewDovizBilgileri.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewDovizBilgileri.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridViewDovizBilgileri.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDovizBilgileri.OptionsView.ColumnAutoWidth = False
        Me.GridViewDovizBilgileri.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewDovizBilgileri.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDovizBilgileri.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridViewDovizBilgileri.OptionsView.ShowGroupPanel = False
        Me.GridViewDovizBilgileri.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDovizBilgileri.OptionsView.ShowIndicator = False
        Me.GridViewDovizBilgileri.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDovizBilgileri.RowSeparatorHeight = 1
        '
        'colIRSHARKDVTUTAR
        '
        Me.colIRSHARKDVTUTAR.Caption = "Kdv Tutarı"
        Me.colIRSHARKDVTUTAR.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.colIRSHARKDVTUTAR.DisplayFormat.FormatString = "n2"
        Me.colIRSHARKDVTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIRSHARKDVTUTAR.FieldName = "IRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.GroupFormat.FormatString = "n2"
        Me.colIRSHARKDVTUTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIRSHARKDVTUTAR.Name = "colIRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.OptionsColumn.AllowEdit = False
        Me.colIRSHARKDVTUTAR.OptionsColumn.AllowFocus = False
        Me.colIRSHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = False
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.EditFormat.FormatString = "n0"
        Me.RepositoryItemTextEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit3.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit3.MaskSettings.Set("mask", "n2")
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'colIRSHARINDTOP
        '
        Me.colIRSHARINDTOP.FieldName = "IRSHARINDTOP"
        Me.colIRSHARINDTOP.Name = "colIRSHARINDTOP"
        Me.colIRSHARINDTOP.OptionsColumn.ShowInCustomizationForm = False
        '
        'colDovKod
        '
        Me.colDovKod.AppearanceCell.BackColor = System.Drawing.Color.Transparent
        Me.colDovKod.AppearanceCell.BackColor2 = System.Drawing.Color.Transparent
        Me.colDovKod.AppearanceCell.Options.UseBackColor = True
        Me.colDovKod.AppearanceHeader.ForeColor = System.Drawing.Color.MediumBlue
        Me.colDovKod.AppearanceHeader.Options.UseForeColor = True
        Me.colDovKod.Caption = "Döviz Kodu"
        Me.colDovKod.ColumnEdit = Me.RepositoryItemButtonEdit6
        Me.colDovKod.FieldName = "IRSHARDOVKOD"
        Me.colDovKod.Name = "colDovKod"
        Me.colDovKod.Visible = True
        Me.colDovKod.VisibleIndex = 0
        Me.colDovKod.Width = 108
        '
        'RepositoryItemButtonEdit6
        '
        Me.RepositoryItemButtonEdit6.AutoHeight = False
        Me.RepositoryItemButtonEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions126, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject829, SerializableAppearanceObject830, SerializableAppearanceObject831, SerializableAppearanceObject832, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit6.Name = "RepositoryItemButtonEdit6"
        '
        'colDovKur
        '
        Me.colDovKur.AppearanceCell.BackColor = System.Drawing.Color.Transparent
        Me.colDovKur.AppearanceCell.BackColor2 = System.Drawing.Color.Transparent
        Me.colDovKur.AppearanceCell.Options.UseBackColor = True
        Me.colDovKur.AppearanceHeader.ForeColor = System.Drawing.Color.MediumBlue
        Me.colDovKur.AppearanceHeader.Options.UseForeColor = True
        Me.colDovKur.Caption = "Döviz Kuru"
        Me.colDovKur.DisplayFormat.FormatString = "n2"
        Me.colDovKur.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDovKur.FieldName = "IRSHARDOVKUR"
        Me.colDovKur.GroupFormat.FormatString = "n2"
        Me.colDovKur.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDovKur.Name = "colDovKur"
        Me.colDovKur.Visible = True
        Me.colDovKur.VisibleIndex = 1
        Me.colDovKur.Width = 92
        '
        'colDovTutar
        '
        Me.colDovTutar.AppearanceCell.BackColor = System.Drawing.Color.Transparent
        Me.colDovTutar.AppearanceCell.BackColor2 = System.Drawing.Color.Transparent
        Me.colDovTutar.AppearanceCell.Options.UseBackColor = True
        Me.colDovTutar.AppearanceHeader.ForeColor = System.Drawing.Color.MediumBlue
        Me.colDovTutar.AppearanceHeader.Options.UseForeColor = True
        Me.colDovTutar.Caption = "Döviz Tutarı"
        Me.colDovTutar.DisplayFormat.FormatString = "n2"
        Me.colDovTutar.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDovTutar.FieldName = "IRSHARDOVTUTAR"
        Me.colDovTutar.GroupFormat.FormatString = "n2"
        Me.colDovTutar.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDovTutar.Name = "colDovTutar"
        Me.colDovTutar.Visible = True
        Me.colDovTutar.VisibleIndex = 2
        Me.colDovTutar.Width = 123
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(1, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions127, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject833, SerializableAppearanceObject834, SerializableAppearanceObject835, SerializableAppearanceObject836, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        Me.RepositoryItemLookUpEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        '
        'RepositoryItemLookUpEdit3
        '
        Me.RepositoryItemLookUpEdit3.AutoHeight = False
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(2, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.RepositoryItemDateEdit3.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        '
        'RepositoryItemButtonEdit7
        '
        Me.RepositoryItemButtonEdit7.AutoHeight = False
        Me.RepositoryItemButtonEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit7.Name = "RepositoryItemButtonEdit7"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"", "X1", "X2", "X3", "X4"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemButtonEdit8
        '
        Me.RepositoryItemButtonEdit8.AutoHeight = False
        Me.RepositoryItemButtonEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit8.DisplayFormat.FormatString = "d"
        Me.RepositoryItemButtonEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemButtonEdit8.EditFormat.FormatString = "d"
        Me.RepositoryItemButtonEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemButtonEdit8.Name = "RepositoryItemButtonEdit8"
        '
        'RepositoryItemLookUpEdit4
        '
        Me.RepositoryItemLookUpEdit4.AutoHeight = False
        Me.RepositoryItemLookUpEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit4.Name = "RepositoryItemLookUpEdit4"
        Me.RepositoryItemLookUpEdit4.NullText = ""
        Me.RepositoryItemLookUpEdit4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.EditFormat.FormatString = "n0"
        Me.RepositoryItemTextEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit4.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.RepositoryItemTextEdit4.MaskSettings.Set("mask", "n0")
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions128, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject837, SerializableAppearanceObject838, SerializableAppearanceObject839, SerializableAppearanceObject840, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        '
        'RepositoryItemButtonEdit9
        '
        Me.RepositoryItemButtonEdit9.AutoHeight = False
        Me.RepositoryItemButtonEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", 25, True, True, False, EditorButtonImageOptions129, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject841, SerializableAppearanceObject842, SerializableAppearanceObject843, SerializableAppearanceObject844, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit9.MaxLength = 10
        Me.RepositoryItemButtonEdit9.Name = "RepositoryItemButtonEdit9"
        '
        'RepositoryItemButtonEdit10
        '
        Me.RepositoryItemButtonEdit10.AutoHeight = False
        Me.RepositoryItemButtonEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit10.Name = "RepositoryItemButtonEdit10"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'txtIrsFisGenDovTop
        '
        Me.txtIrsFisGenDovTop.EnterMoveNextControl = True
        Me.txtIrsFisGenDovTop.Location = New System.Drawing.Point(85, 115)
        Me.txtIrsFisGenDovTop.MenuManager = Me.BarManager1
        Me.txtIrsFisGenDovTop.Name = "txtIrsFisGenDovTop"
        Me.txtIrsFisGenDovTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisGenDovTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisGenDovTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisGenDovTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisGenDovTop.Properties.DisplayFormat.FormatString = "N4"
        Me.txtIrsFisGenDovTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenDovTop.Properties.EditFormat.FormatString = "N4"
        Me.txtIrsFisGenDovTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenDovTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisGenDovTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisGenDovTop.Properties.MaskSettings.Set("mask", "N4")
        Me.txtIrsFisGenDovTop.Properties.NullText = "0,0000"
        Me.txtIrsFisGenDovTop.Properties.ReadOnly = True
        Me.txtIrsFisGenDovTop.Size = New System.Drawing.Size(120, 22)
        Me.txtIrsFisGenDovTop.TabIndex = 4
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(13, 118)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl39.TabIndex = 1
        Me.LabelControl39.Text = "Döviz Tutarı"
        '
        'tabVergiler
        '
        Me.tabVergiler.Controls.Add(Me.GroupControl10)
        Me.tabVergiler.Controls.Add(Me.GroupControl8)
        Me.tabVergiler.Controls.Add(Me.GroupControl7)
        Me.tabVergiler.Controls.Add(Me.GroupControl6)
        Me.tabVergiler.ImageOptions.Image = CType(resources.GetObject("tabVergiler.ImageOptions.Image"), System.Drawing.Image)
        Me.tabVergiler.Name = "tabVergiler"
        Me.tabVergiler.Size = New System.Drawing.Size(1648, 200)
        Me.tabVergiler.Text = "&Vergiler"
        '
        'GroupControl10
        '
        Me.GroupControl10.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl10.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl10.Controls.Add(Me.LabelControl100)
        Me.GroupControl10.Controls.Add(Me.txtIrsFisTopOtv)
        Me.GroupControl10.Controls.Add(Me.txtIrsFisOtvFlag)
        Me.GroupControl10.Controls.Add(Me.txtIrsFisOtvKdvBlokaj)
        Me.GroupControl10.Location = New System.Drawing.Point(1038, 3)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(232, 146)
        Me.GroupControl10.TabIndex = 3
        Me.GroupControl10.Text = "ÖTV Detay"
        '
        'LabelControl100
        '
        Me.LabelControl100.Location = New System.Drawing.Point(7, 82)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl100.TabIndex = 6
        Me.LabelControl100.Text = "ÖTV Toplamı"
        '
        'txtIrsFisTopOtv
        '
        Me.txtIrsFisTopOtv.EnterMoveNextControl = True
        Me.txtIrsFisTopOtv.Location = New System.Drawing.Point(94, 79)
        Me.txtIrsFisTopOtv.MaximumSize = New System.Drawing.Size(178, 0)
        Me.txtIrsFisTopOtv.MinimumSize = New System.Drawing.Size(105, 0)
        Me.txtIrsFisTopOtv.Name = "txtIrsFisTopOtv"
        Me.txtIrsFisTopOtv.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisTopOtv.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisTopOtv.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisTopOtv.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTopOtv.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisTopOtv.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTopOtv.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisTopOtv.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisTopOtv.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisTopOtv.Properties.NullText = "0,00"
        Me.txtIrsFisTopOtv.Properties.ReadOnly = True
        Me.txtIrsFisTopOtv.Size = New System.Drawing.Size(131, 22)
        Me.txtIrsFisTopOtv.TabIndex = 2
        '
        'txtIrsFisOtvFlag
        '
        Me.txtIrsFisOtvFlag.EnterMoveNextControl = True
        Me.txtIrsFisOtvFlag.Location = New System.Drawing.Point(7, 31)
        Me.txtIrsFisOtvFlag.Name = "txtIrsFisOtvFlag"
        Me.txtIrsFisOtvFlag.Properties.Caption = "ÖTV Uygula"
        Me.txtIrsFisOtvFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisOtvFlag.Size = New System.Drawing.Size(218, 20)
        Me.txtIrsFisOtvFlag.TabIndex = 0
        '
        'txtIrsFisOtvKdvBlokaj
        '
        Me.txtIrsFisOtvKdvBlokaj.EnterMoveNextControl = True
        Me.txtIrsFisOtvKdvBlokaj.Location = New System.Drawing.Point(5, 55)
        Me.txtIrsFisOtvKdvBlokaj.Name = "txtIrsFisOtvKdvBlokaj"
        Me.txtIrsFisOtvKdvBlokaj.Properties.Caption = "ÖTV/KDV Blokajı"
        Me.txtIrsFisOtvKdvBlokaj.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisOtvKdvBlokaj.Size = New System.Drawing.Size(220, 20)
        Me.txtIrsFisOtvKdvBlokaj.TabIndex = 1
        '
        'GroupControl8
        '
        Me.GroupControl8.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl8.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl8.Controls.Add(Me.LabelControl99)
        Me.GroupControl8.Controls.Add(Me.LabelControl98)
        Me.GroupControl8.Controls.Add(Me.LabelControl97)
        Me.GroupControl8.Controls.Add(Me.txtIrsFisTevfikatFlag)
        Me.GroupControl8.Controls.Add(Me.txtIrsFisTevOran)
        Me.GroupControl8.Controls.Add(Me.txtIrsFisTevNo)
        Me.GroupControl8.Controls.Add(Me.txtIrsFisTevTutar)
        Me.GroupControl8.Location = New System.Drawing.Point(794, 3)
    End Sub

End Class
