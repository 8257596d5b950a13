Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions68 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject83 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject84 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject85 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject86 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions69 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject87 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject88 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject89 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject90 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'GroupControl8
        '
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(238, 146)
        Me.GroupControl8.TabIndex = 2
        Me.GroupControl8.Text = "Tevkifat Detay"
        '
        'LabelControl99
        '
        Me.LabelControl99.Location = New System.Drawing.Point(5, 106)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl99.TabIndex = 7
        Me.LabelControl99.Text = "Tevkifat Tutarı"
        '
        'LabelControl98
        '
        Me.LabelControl98.Location = New System.Drawing.Point(5, 82)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl98.TabIndex = 6
        Me.LabelControl98.Text = "Tevkifat (%)"
        '
        'LabelControl97
        '
        Me.LabelControl97.Location = New System.Drawing.Point(5, 58)
        Me.LabelControl97.Name = "LabelControl97"
        Me.LabelControl97.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl97.TabIndex = 5
        Me.LabelControl97.Text = "Tevkifat No"
        '
        'txtIrsFisTevfikatFlag
        '
        Me.txtIrsFisTevfikatFlag.EnterMoveNextControl = True
        Me.txtIrsFisTevfikatFlag.Location = New System.Drawing.Point(5, 31)
        Me.txtIrsFisTevfikatFlag.Name = "txtIrsFisTevfikatFlag"
        Me.txtIrsFisTevfikatFlag.Properties.Caption = "Tevkifat"
        Me.txtIrsFisTevfikatFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisTevfikatFlag.Size = New System.Drawing.Size(217, 20)
        Me.txtIrsFisTevfikatFlag.TabIndex = 0
        '
        'txtIrsFisTevOran
        '
        Me.txtIrsFisTevOran.EnterMoveNextControl = True
        Me.txtIrsFisTevOran.Location = New System.Drawing.Point(94, 77)
        Me.txtIrsFisTevOran.Name = "txtIrsFisTevOran"
        Me.txtIrsFisTevOran.Properties.DisplayFormat.FormatString = "N3"
        Me.txtIrsFisTevOran.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTevOran.Properties.EditFormat.FormatString = "N3"
        Me.txtIrsFisTevOran.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTevOran.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisTevOran.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisTevOran.Properties.MaskSettings.Set("mask", "N3")
        Me.txtIrsFisTevOran.Properties.NullText = "0,000"
        Me.txtIrsFisTevOran.Properties.ReadOnly = True
        Me.txtIrsFisTevOran.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIrsFisTevOran.Size = New System.Drawing.Size(128, 22)
        Me.txtIrsFisTevOran.TabIndex = 2
        '
        'txtIrsFisTevNo
        '
        Me.txtIrsFisTevNo.EnterMoveNextControl = True
        Me.txtIrsFisTevNo.Location = New System.Drawing.Point(94, 53)
        Me.txtIrsFisTevNo.MaximumSize = New System.Drawing.Size(178, 0)
        Me.txtIrsFisTevNo.MinimumSize = New System.Drawing.Size(105, 0)
        Me.txtIrsFisTevNo.Name = "txtIrsFisTevNo"
        Me.txtIrsFisTevNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK)})
        Me.txtIrsFisTevNo.Size = New System.Drawing.Size(128, 22)
        Me.txtIrsFisTevNo.TabIndex = 1
        '
        'txtIrsFisTevTutar
        '
        Me.txtIrsFisTevTutar.EnterMoveNextControl = True
        Me.txtIrsFisTevTutar.Location = New System.Drawing.Point(94, 103)
        Me.txtIrsFisTevTutar.Name = "txtIrsFisTevTutar"
        Me.txtIrsFisTevTutar.Properties.DisplayFormat.FormatString = "N3"
        Me.txtIrsFisTevTutar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTevTutar.Properties.EditFormat.FormatString = "N3"
        Me.txtIrsFisTevTutar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisTevTutar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisTevTutar.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisTevTutar.Properties.MaskSettings.Set("mask", "N3")
        Me.txtIrsFisTevTutar.Properties.NullText = "0,000"
        Me.txtIrsFisTevTutar.Properties.ReadOnly = True
        Me.txtIrsFisTevTutar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtIrsFisTevTutar.Size = New System.Drawing.Size(128, 22)
        Me.txtIrsFisTevTutar.TabIndex = 3
        '
        'GroupControl7
        '
        Me.GroupControl7.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl7.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl7.Controls.Add(Me.GridControl4)
        Me.GroupControl7.Location = New System.Drawing.Point(283, 3)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(505, 146)
        Me.GroupControl7.TabIndex = 1
        Me.GroupControl7.Text = "KDV Detayları"
        '
        'GridControl4
        '
        Me.GridControl4.Location = New System.Drawing.Point(2, 23)
        Me.GridControl4.MainView = Me.GridView4
        Me.GridControl4.MenuManager = Me.BarManager1
        Me.GridControl4.Name = "GridControl4"
        Me.GridControl4.Size = New System.Drawing.Size(501, 118)
        Me.GridControl4.TabIndex = 0
        Me.GridControl4.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView4.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView4.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView4.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView4.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn62, Me.GridColumn63, Me.GridColumn64})
        Me.GridView4.GridControl = Me.GridControl4
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsCustomization.AllowColumnMoving = False
        Me.GridView4.OptionsCustomization.AllowColumnResizing = False
        Me.GridView4.OptionsCustomization.AllowFilter = False
        Me.GridView4.OptionsCustomization.AllowGroup = False
        Me.GridView4.OptionsCustomization.AllowMergedGrouping = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView4.OptionsCustomization.AllowSort = False
        Me.GridView4.OptionsMenu.EnableColumnMenu = False
        Me.GridView4.OptionsMenu.EnableFooterMenu = False
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.OptionsView.ShowGroupPanel = False
        Me.GridView4.OptionsView.ShowIndicator = False
        Me.GridView4.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'GridColumn62
        '
        Me.GridColumn62.Caption = "KDV (%)"
        Me.GridColumn62.DisplayFormat.FormatString = "n0"
        Me.GridColumn62.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn62.FieldName = "KDVYUZ"
        Me.GridColumn62.Name = "GridColumn62"
        Me.GridColumn62.Visible = True
        Me.GridColumn62.VisibleIndex = 0
        Me.GridColumn62.Width = 105
        '
        'GridColumn63
        '
        Me.GridColumn63.Caption = "Matrah"
        Me.GridColumn63.DisplayFormat.FormatString = "n2"
        Me.GridColumn63.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn63.FieldName = "KDVMATRAH"
        Me.GridColumn63.Name = "GridColumn63"
        Me.GridColumn63.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "KDVMATRAH", "{0:n2}")})
        Me.GridColumn63.Visible = True
        Me.GridColumn63.VisibleIndex = 1
        Me.GridColumn63.Width = 188
        '
        'GridColumn64
        '
        Me.GridColumn64.Caption = "Tutar"
        Me.GridColumn64.DisplayFormat.FormatString = "n2"
        Me.GridColumn64.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn64.FieldName = "KDVTUTAR"
        Me.GridColumn64.Name = "GridColumn64"
        Me.GridColumn64.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "KDVTUTAR", "{0:n2}")})
        Me.GridColumn64.Visible = True
        Me.GridColumn64.VisibleIndex = 2
        Me.GridColumn64.Width = 185
        '
        'GroupControl6
        '
        Me.GroupControl6.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl6.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl6.Controls.Add(Me.txtIrsFisKdvVadeTar)
        Me.GroupControl6.Controls.Add(Me.LabelControl96)
        Me.GroupControl6.Controls.Add(Me.LabelControl95)
        Me.GroupControl6.Controls.Add(Me.LabelControl94)
        Me.GroupControl6.Controls.Add(Me.LabelControl74)
        Me.GroupControl6.Controls.Add(Me.txtIrsFisKdvVadeTutari)
        Me.GroupControl6.Controls.Add(Me.txtIrsFisVadeKdvOrani)
        Me.GroupControl6.Controls.Add(Me.txtIrsFisKdvOrani)
        Me.GroupControl6.Location = New System.Drawing.Point(11, 3)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(266, 146)
        Me.GroupControl6.TabIndex = 0
        Me.GroupControl6.Text = "KDV Bilgileri"
        '
        'txtIrsFisKdvVadeTar
        '
        Me.txtIrsFisKdvVadeTar.EditValue = Nothing
        Me.txtIrsFisKdvVadeTar.EnterMoveNextControl = True
        Me.txtIrsFisKdvVadeTar.Location = New System.Drawing.Point(99, 55)
        Me.txtIrsFisKdvVadeTar.MenuManager = Me.BarManager1
        Me.txtIrsFisKdvVadeTar.Name = "txtIrsFisKdvVadeTar"
        Me.txtIrsFisKdvVadeTar.Properties.AutoHeight = False
        Me.txtIrsFisKdvVadeTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisKdvVadeTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.txtIrsFisKdvVadeTar.Properties.DisplayFormat.FormatString = ""
        Me.txtIrsFisKdvVadeTar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisKdvVadeTar.Properties.EditFormat.FormatString = ""
        Me.txtIrsFisKdvVadeTar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.txtIrsFisKdvVadeTar.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvVadeTar.Properties.MaskSettings.Set("mask", "d")
        Me.txtIrsFisKdvVadeTar.Properties.MaxLength = 10
        Me.txtIrsFisKdvVadeTar.Size = New System.Drawing.Size(139, 20)
        Me.txtIrsFisKdvVadeTar.TabIndex = 1
        '
        'LabelControl96
        '
        Me.LabelControl96.Location = New System.Drawing.Point(11, 106)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl96.TabIndex = 8
        Me.LabelControl96.Text = "KDV Vade Tutarı"
        '
        'LabelControl95
        '
        Me.LabelControl95.Location = New System.Drawing.Point(11, 82)
        Me.LabelControl95.Name = "LabelControl95"
        Me.LabelControl95.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl95.TabIndex = 7
        Me.LabelControl95.Text = "KDV Vade (%)"
        '
        'LabelControl94
        '
        Me.LabelControl94.Location = New System.Drawing.Point(11, 58)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl94.TabIndex = 5
        Me.LabelControl94.Text = "KDV Vadesi"
        '
        'LabelControl74
        '
        Me.LabelControl74.Location = New System.Drawing.Point(11, 34)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl74.TabIndex = 4
        Me.LabelControl74.Text = "KDV (%)"
        '
        'txtIrsFisKdvVadeTutari
        '
        Me.txtIrsFisKdvVadeTutari.EnterMoveNextControl = True
        Me.txtIrsFisKdvVadeTutari.Location = New System.Drawing.Point(99, 103)
        Me.txtIrsFisKdvVadeTutari.Name = "txtIrsFisKdvVadeTutari"
        Me.txtIrsFisKdvVadeTutari.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKdvVadeTutari.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvVadeTutari.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvVadeTutari.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvVadeTutari.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvVadeTutari.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvVadeTutari.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvVadeTutari.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvVadeTutari.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvVadeTutari.Properties.NullText = "0,00"
        Me.txtIrsFisKdvVadeTutari.Size = New System.Drawing.Size(139, 22)
        Me.txtIrsFisKdvVadeTutari.TabIndex = 3
        '
        'txtIrsFisVadeKdvOrani
        '
        Me.txtIrsFisVadeKdvOrani.EditValue = "0,00 "
        Me.txtIrsFisVadeKdvOrani.EnterMoveNextControl = True
        Me.txtIrsFisVadeKdvOrani.Location = New System.Drawing.Point(99, 79)
        Me.txtIrsFisVadeKdvOrani.Name = "txtIrsFisVadeKdvOrani"
        Me.txtIrsFisVadeKdvOrani.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions68, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject83, SerializableAppearanceObject84, SerializableAppearanceObject85, SerializableAppearanceObject86, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisVadeKdvOrani.Properties.DisplayFormat.FormatString = "N2"
        Me.txtIrsFisVadeKdvOrani.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisVadeKdvOrani.Properties.EditFormat.FormatString = "N2"
        Me.txtIrsFisVadeKdvOrani.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisVadeKdvOrani.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisVadeKdvOrani.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisVadeKdvOrani.Properties.MaskSettings.Set("mask", "N2")
        Me.txtIrsFisVadeKdvOrani.Properties.NullText = "0,00"
        Me.txtIrsFisVadeKdvOrani.Size = New System.Drawing.Size(139, 22)
        Me.txtIrsFisVadeKdvOrani.TabIndex = 2
        '
        'txtIrsFisKdvOrani
        '
        Me.txtIrsFisKdvOrani.EnterMoveNextControl = True
        Me.txtIrsFisKdvOrani.Location = New System.Drawing.Point(99, 31)
        Me.txtIrsFisKdvOrani.MaximumSize = New System.Drawing.Size(139, 0)
        Me.txtIrsFisKdvOrani.MinimumSize = New System.Drawing.Size(139, 0)
        Me.txtIrsFisKdvOrani.Name = "txtIrsFisKdvOrani"
        Me.txtIrsFisKdvOrani.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions69, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Back Or System.Windows.Forms.Keys.Alt), SerializableAppearanceObject87, SerializableAppearanceObject88, SerializableAppearanceObject89, SerializableAppearanceObject90, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisKdvOrani.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvOrani.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvOrani.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvOrani.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvOrani.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvOrani.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvOrani.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvOrani.Properties.NullText = "0,00"
        Me.txtIrsFisKdvOrani.Size = New System.Drawing.Size(139, 22)
        Me.txtIrsFisKdvOrani.TabIndex = 0
        '
        'tabDetayBilgi
        '
        Me.tabDetayBilgi.Controls.Add(Me.UserDetayTan1)
        Me.tabDetayBilgi.ImageOptions.Image = My.Resources.Resources.info_16x161
        Me.tabDetayBilgi.Name = "tabDetayBilgi"
        Me.tabDetayBilgi.Size = New System.Drawing.Size(1648, 200)
        Me.tabDetayBilgi.Text = "&Detay Bilgi"
        '
        'UserDetayTan1
        '
        Me.UserDetayTan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserDetayTan1.Location = New System.Drawing.Point(0, 0)
        Me.UserDetayTan1.Name = "UserDetayTan1"
        Me.UserDetayTan1.Size = New System.Drawing.Size(1648, 200)
        Me.UserDetayTan1.TabIndex = 0
        '
        'tabToplamlar
        '
        Me.tabToplamlar.AutoScroll = True
        Me.tabToplamlar.Controls.Add(Me.LabelControl89)
        Me.tabToplamlar.Controls.Add(Me.LabelControl90)
        Me.tabToplamlar.Controls.Add(Me.LabelControl91)
        Me.tabToplamlar.Controls.Add(Me.LabelControl92)
        Me.tabToplamlar.Controls.Add(Me.LabelControl93)
        Me.tabToplamlar.Controls.Add(Me.LabelControl75)
        Me.tabToplamlar.Controls.Add(Me.LabelControl76)
        Me.tabToplamlar.Controls.Add(Me.LabelControl77)
        Me.tabToplamlar.Controls.Add(Me.LabelControl88)
        Me.tabToplamlar.Controls.Add(Me.LabelControl69)
        Me.tabToplamlar.Controls.Add(Me.LabelControl70)
        Me.tabToplamlar.Controls.Add(Me.LabelControl71)
        Me.tabToplamlar.Controls.Add(Me.LabelControl72)
        Me.tabToplamlar.Controls.Add(Me.LabelControl73)
        Me.tabToplamlar.Controls.Add(Me.LabelControl65)
        Me.tabToplamlar.Controls.Add(Me.LabelControl63)
        Me.tabToplamlar.Controls.Add(Me.LabelControl62)
        Me.tabToplamlar.Controls.Add(Me.LabelControl61)
        Me.tabToplamlar.Controls.Add(Me.LabelControl58)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisMalTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKalIndYTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKalIndTTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisSatIndTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisGenIndTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisSatMasTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisGenMasTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisAraToplam)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKdvMatrahi)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKdvTutari)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisBrutToplam)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKdvAltiIndTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisKdvAltiEkTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisGenToplam)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisEkVergiIndTop)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisEkVergiIlvTop)
        Me.tabToplamlar.Controls.Add(Me.TextEdit27)
        Me.tabToplamlar.Controls.Add(Me.txtIrsFisEkVergiTop)
        Me.tabToplamlar.Controls.Add(Me.txtOdenecekVergi)
        Me.tabToplamlar.ImageOptions.Image = CType(resources.GetObject("tabToplamlar.ImageOptions.Image"), System.Drawing.Image)
        Me.tabToplamlar.Name = "tabToplamlar"
        Me.tabToplamlar.Size = New System.Drawing.Size(1648, 200)
        Me.tabToplamlar.Text = "&Toplamlar"
        '
        'LabelControl89
        '
        Me.LabelControl89.Location = New System.Drawing.Point(559, 111)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl89.TabIndex = 42
        Me.LabelControl89.Text = "Ödenecek Vergiler"
        '
        'LabelControl90
        '
        Me.LabelControl90.Location = New System.Drawing.Point(559, 87)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl90.TabIndex = 41
        Me.LabelControl90.Text = "Vergiler Toplamı"
        '
        'LabelControl91
        '
        Me.LabelControl91.Location = New System.Drawing.Point(559, 63)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl91.TabIndex = 40
        Me.LabelControl91.Text = "Ek Vergi Toplam"
        '
        'LabelControl92
        '
        Me.LabelControl92.Location = New System.Drawing.Point(559, 39)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl92.TabIndex = 39
        Me.LabelControl92.Text = "Ek Vergi İlave"
        '
        'LabelControl93
        '
        Me.LabelControl93.Location = New System.Drawing.Point(559, 15)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl93.TabIndex = 38
        Me.LabelControl93.Text = "Ek Vergi İndirim"
        '
        'LabelControl75
        '
        Me.LabelControl75.Location = New System.Drawing.Point(397, 87)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl75.TabIndex = 36
        Me.LabelControl75.Text = "Genel Toplam"
        '
        'LabelControl76
        '
        Me.LabelControl76.Location = New System.Drawing.Point(397, 63)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl76.TabIndex = 35
        Me.LabelControl76.Text = "KDV Altı Ek."
        '
        'LabelControl77
        '
        Me.LabelControl77.Location = New System.Drawing.Point(397, 39)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl77.TabIndex = 34
        Me.LabelControl77.Text = "KDV Altı İnd."
        '
        'LabelControl88
        '
        Me.LabelControl88.Location = New System.Drawing.Point(397, 15)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl88.TabIndex = 33
        Me.LabelControl88.Text = "Brüt Toplam"
        '
        'LabelControl69
        '
        Me.LabelControl69.Location = New System.Drawing.Point(201, 111)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl69.TabIndex = 32
        Me.LabelControl69.Text = "Kdv Tutarı"
        '
        'LabelControl70
        '
        Me.LabelControl70.Location = New System.Drawing.Point(201, 87)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl70.TabIndex = 31
        Me.LabelControl70.Text = "Kdv Matrahı"
        '
        'LabelControl71
        '
        Me.LabelControl71.Location = New System.Drawing.Point(201, 63)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl71.TabIndex = 30
        Me.LabelControl71.Text = "Ara Toplam"
        '
        'LabelControl72
        '
        Me.LabelControl72.Location = New System.Drawing.Point(201, 39)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(100, 13)
        Me.LabelControl72.TabIndex = 29
        Me.LabelControl72.Text = "Genel Masraflar Top."
        '
        'LabelControl73
        '
        Me.LabelControl73.Location = New System.Drawing.Point(201, 15)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(95, 13)
        Me.LabelControl73.TabIndex = 28
        Me.LabelControl73.Text = "Satır Masraflar Top."
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(11, 111)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(86, 13)
        Me.LabelControl65.TabIndex = 27
        Me.LabelControl65.Text = "Genel İnd.Toplamı"
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(11, 87)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl63.TabIndex = 26
        Me.LabelControl63.Text = "Satır İnd.Toplamı"
        '
        'LabelControl62
        '
        Me.LabelControl62.Location = New System.Drawing.Point(11, 63)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl62.TabIndex = 25
        Me.LabelControl62.Text = "Kalem İnd.Top.2"
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(11, 39)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl61.TabIndex = 24
        Me.LabelControl61.Text = "Kalem İnd.Top.1"
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(11, 15)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl58.TabIndex = 23
        Me.LabelControl58.Text = "Mal/Hizmet Toplamı"
        '
        'txtIrsFisMalTop
        '
        Me.txtIrsFisMalTop.Location = New System.Drawing.Point(108, 12)
        Me.txtIrsFisMalTop.MaximumSize = New System.Drawing.Size(110, 0)
        Me.txtIrsFisMalTop.MenuManager = Me.BarManager1
        Me.txtIrsFisMalTop.Name = "txtIrsFisMalTop"
        Me.txtIrsFisMalTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisMalTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisMalTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisMalTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisMalTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisMalTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisMalTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisMalTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisMalTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisMalTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisMalTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisMalTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisMalTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisMalTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisMalTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisMalTop.Properties.NullText = "0,00"
        Me.txtIrsFisMalTop.Properties.ReadOnly = True
        Me.txtIrsFisMalTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisMalTop.TabIndex = 4
        '
        'txtIrsFisKalIndYTop
        '
        Me.txtIrsFisKalIndYTop.Location = New System.Drawing.Point(108, 36)
        Me.txtIrsFisKalIndYTop.MenuManager = Me.BarManager1
        Me.txtIrsFisKalIndYTop.Name = "txtIrsFisKalIndYTop"
        Me.txtIrsFisKalIndYTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKalIndYTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKalIndYTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKalIndYTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKalIndYTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKalIndYTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKalIndYTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKalIndYTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKalIndYTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKalIndYTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKalIndYTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKalIndYTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKalIndYTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKalIndYTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKalIndYTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKalIndYTop.Properties.NullText = "0,00"
        Me.txtIrsFisKalIndYTop.Properties.ReadOnly = True
        Me.txtIrsFisKalIndYTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKalIndYTop.TabIndex = 5
        '
        'txtIrsFisKalIndTTop
        '
        Me.txtIrsFisKalIndTTop.Location = New System.Drawing.Point(108, 60)
        Me.txtIrsFisKalIndTTop.MenuManager = Me.BarManager1
        Me.txtIrsFisKalIndTTop.Name = "txtIrsFisKalIndTTop"
        Me.txtIrsFisKalIndTTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKalIndTTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKalIndTTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKalIndTTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKalIndTTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKalIndTTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKalIndTTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKalIndTTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKalIndTTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKalIndTTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKalIndTTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKalIndTTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKalIndTTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKalIndTTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKalIndTTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKalIndTTop.Properties.NullText = "0,00"
        Me.txtIrsFisKalIndTTop.Properties.ReadOnly = True
        Me.txtIrsFisKalIndTTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKalIndTTop.TabIndex = 6
        '
        'txtIrsFisSatIndTop
        '
        Me.txtIrsFisSatIndTop.Location = New System.Drawing.Point(108, 84)
        Me.txtIrsFisSatIndTop.MenuManager = Me.BarManager1
        Me.txtIrsFisSatIndTop.Name = "txtIrsFisSatIndTop"
        Me.txtIrsFisSatIndTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisSatIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisSatIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisSatIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisSatIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisSatIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisSatIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisSatIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisSatIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisSatIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisSatIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisSatIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisSatIndTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisSatIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisSatIndTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisSatIndTop.Properties.NullText = "0,00"
        Me.txtIrsFisSatIndTop.Properties.ReadOnly = True
        Me.txtIrsFisSatIndTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisSatIndTop.TabIndex = 7
        '
        'txtIrsFisGenIndTop
        '
        Me.txtIrsFisGenIndTop.Location = New System.Drawing.Point(108, 108)
        Me.txtIrsFisGenIndTop.MenuManager = Me.BarManager1
        Me.txtIrsFisGenIndTop.Name = "txtIrsFisGenIndTop"
        Me.txtIrsFisGenIndTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisGenIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisGenIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisGenIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisGenIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisGenIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisGenIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisGenIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisGenIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisGenIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisGenIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenIndTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisGenIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisGenIndTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisGenIndTop.Properties.NullText = "0,00"
        Me.txtIrsFisGenIndTop.Properties.ReadOnly = True
        Me.txtIrsFisGenIndTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisGenIndTop.TabIndex = 8
        '
        'txtIrsFisSatMasTop
        '
        Me.txtIrsFisSatMasTop.Location = New System.Drawing.Point(304, 12)
        Me.txtIrsFisSatMasTop.MaximumSize = New System.Drawing.Size(110, 0)
        Me.txtIrsFisSatMasTop.MenuManager = Me.BarManager1
        Me.txtIrsFisSatMasTop.Name = "txtIrsFisSatMasTop"
        Me.txtIrsFisSatMasTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisSatMasTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisSatMasTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisSatMasTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisSatMasTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisSatMasTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisSatMasTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisSatMasTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisSatMasTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisSatMasTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisSatMasTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisSatMasTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisSatMasTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisSatMasTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisSatMasTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisSatMasTop.Properties.NullText = "0,00"
        Me.txtIrsFisSatMasTop.Properties.ReadOnly = True
        Me.txtIrsFisSatMasTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisSatMasTop.TabIndex = 9
        '
        'txtIrsFisGenMasTop
        '
        Me.txtIrsFisGenMasTop.Location = New System.Drawing.Point(304, 36)
        Me.txtIrsFisGenMasTop.MenuManager = Me.BarManager1
        Me.txtIrsFisGenMasTop.Name = "txtIrsFisGenMasTop"
        Me.txtIrsFisGenMasTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
    End Sub

End Class
