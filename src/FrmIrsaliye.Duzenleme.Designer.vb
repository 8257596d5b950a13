Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.txtIrsFisGenMasTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisGenMasTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisGenMasTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisGenMasTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisGenMasTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisGenMasTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisGenMasTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisGenMasTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisGenMasTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenMasTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisGenMasTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenMasTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisGenMasTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisGenMasTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisGenMasTop.Properties.NullText = "0,00"
        Me.txtIrsFisGenMasTop.Properties.ReadOnly = True
        Me.txtIrsFisGenMasTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisGenMasTop.TabIndex = 10
        '
        'txtIrsFisAraToplam
        '
        Me.txtIrsFisAraToplam.Location = New System.Drawing.Point(304, 60)
        Me.txtIrsFisAraToplam.MenuManager = Me.BarManager1
        Me.txtIrsFisAraToplam.Name = "txtIrsFisAraToplam"
        Me.txtIrsFisAraToplam.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisAraToplam.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisAraToplam.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisAraToplam.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisAraToplam.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisAraToplam.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisAraToplam.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisAraToplam.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisAraToplam.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisAraToplam.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisAraToplam.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisAraToplam.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisAraToplam.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisAraToplam.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisAraToplam.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisAraToplam.Properties.NullText = "0,00"
        Me.txtIrsFisAraToplam.Properties.ReadOnly = True
        Me.txtIrsFisAraToplam.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisAraToplam.TabIndex = 11
        '
        'txtIrsFisKdvMatrahi
        '
        Me.txtIrsFisKdvMatrahi.Location = New System.Drawing.Point(304, 84)
        Me.txtIrsFisKdvMatrahi.MenuManager = Me.BarManager1
        Me.txtIrsFisKdvMatrahi.Name = "txtIrsFisKdvMatrahi"
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKdvMatrahi.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvMatrahi.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvMatrahi.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvMatrahi.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvMatrahi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvMatrahi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvMatrahi.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvMatrahi.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvMatrahi.Properties.NullText = "0,00"
        Me.txtIrsFisKdvMatrahi.Properties.ReadOnly = True
        Me.txtIrsFisKdvMatrahi.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKdvMatrahi.TabIndex = 12
        '
        'txtIrsFisKdvTutari
        '
        Me.txtIrsFisKdvTutari.Location = New System.Drawing.Point(304, 108)
        Me.txtIrsFisKdvTutari.MenuManager = Me.BarManager1
        Me.txtIrsFisKdvTutari.Name = "txtIrsFisKdvTutari"
        Me.txtIrsFisKdvTutari.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKdvTutari.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKdvTutari.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKdvTutari.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKdvTutari.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKdvTutari.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKdvTutari.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKdvTutari.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvTutari.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvTutari.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvTutari.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvTutari.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvTutari.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvTutari.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvTutari.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvTutari.Properties.NullText = "0,00"
        Me.txtIrsFisKdvTutari.Properties.ReadOnly = True
        Me.txtIrsFisKdvTutari.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKdvTutari.TabIndex = 13
        '
        'txtIrsFisBrutToplam
        '
        Me.txtIrsFisBrutToplam.Location = New System.Drawing.Point(467, 12)
        Me.txtIrsFisBrutToplam.MaximumSize = New System.Drawing.Size(110, 0)
        Me.txtIrsFisBrutToplam.MenuManager = Me.BarManager1
        Me.txtIrsFisBrutToplam.Name = "txtIrsFisBrutToplam"
        Me.txtIrsFisBrutToplam.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisBrutToplam.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisBrutToplam.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisBrutToplam.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisBrutToplam.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisBrutToplam.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisBrutToplam.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisBrutToplam.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisBrutToplam.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisBrutToplam.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisBrutToplam.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisBrutToplam.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisBrutToplam.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisBrutToplam.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisBrutToplam.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisBrutToplam.Properties.NullText = "0,00"
        Me.txtIrsFisBrutToplam.Properties.ReadOnly = True
        Me.txtIrsFisBrutToplam.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisBrutToplam.TabIndex = 14
        '
        'txtIrsFisKdvAltiIndTop
        '
        Me.txtIrsFisKdvAltiIndTop.Location = New System.Drawing.Point(467, 36)
        Me.txtIrsFisKdvAltiIndTop.MenuManager = Me.BarManager1
        Me.txtIrsFisKdvAltiIndTop.Name = "txtIrsFisKdvAltiIndTop"
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKdvAltiIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvAltiIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvAltiIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvAltiIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvAltiIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvAltiIndTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvAltiIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvAltiIndTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvAltiIndTop.Properties.NullText = "0,00"
        Me.txtIrsFisKdvAltiIndTop.Properties.ReadOnly = True
        Me.txtIrsFisKdvAltiIndTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKdvAltiIndTop.TabIndex = 15
        '
        'txtIrsFisKdvAltiEkTop
        '
        Me.txtIrsFisKdvAltiEkTop.Location = New System.Drawing.Point(467, 60)
        Me.txtIrsFisKdvAltiEkTop.MenuManager = Me.BarManager1
        Me.txtIrsFisKdvAltiEkTop.Name = "txtIrsFisKdvAltiEkTop"
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisKdvAltiEkTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisKdvAltiEkTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisKdvAltiEkTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvAltiEkTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisKdvAltiEkTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisKdvAltiEkTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKdvAltiEkTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisKdvAltiEkTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisKdvAltiEkTop.Properties.NullText = "0,00"
        Me.txtIrsFisKdvAltiEkTop.Properties.ReadOnly = True
        Me.txtIrsFisKdvAltiEkTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisKdvAltiEkTop.TabIndex = 16
        '
        'txtIrsFisGenToplam
        '
        Me.txtIrsFisGenToplam.Location = New System.Drawing.Point(467, 84)
        Me.txtIrsFisGenToplam.MenuManager = Me.BarManager1
        Me.txtIrsFisGenToplam.Name = "txtIrsFisGenToplam"
        Me.txtIrsFisGenToplam.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisGenToplam.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisGenToplam.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisGenToplam.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisGenToplam.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisGenToplam.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisGenToplam.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisGenToplam.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisGenToplam.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisGenToplam.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenToplam.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisGenToplam.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisGenToplam.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisGenToplam.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisGenToplam.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisGenToplam.Properties.NullText = "0,00"
        Me.txtIrsFisGenToplam.Properties.ReadOnly = True
        Me.txtIrsFisGenToplam.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisGenToplam.TabIndex = 17
        '
        'txtIrsFisEkVergiIndTop
        '
        Me.txtIrsFisEkVergiIndTop.Location = New System.Drawing.Point(652, 12)
        Me.txtIrsFisEkVergiIndTop.MaximumSize = New System.Drawing.Size(110, 0)
        Me.txtIrsFisEkVergiIndTop.MenuManager = Me.BarManager1
        Me.txtIrsFisEkVergiIndTop.Name = "txtIrsFisEkVergiIndTop"
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisEkVergiIndTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisEkVergiIndTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiIndTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiIndTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiIndTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiIndTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisEkVergiIndTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisEkVergiIndTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisEkVergiIndTop.Properties.NullText = "0,00"
        Me.txtIrsFisEkVergiIndTop.Properties.ReadOnly = True
        Me.txtIrsFisEkVergiIndTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisEkVergiIndTop.TabIndex = 18
        '
        'txtIrsFisEkVergiIlvTop
        '
        Me.txtIrsFisEkVergiIlvTop.Location = New System.Drawing.Point(652, 36)
        Me.txtIrsFisEkVergiIlvTop.MenuManager = Me.BarManager1
        Me.txtIrsFisEkVergiIlvTop.Name = "txtIrsFisEkVergiIlvTop"
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisEkVergiIlvTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisEkVergiIlvTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiIlvTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiIlvTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiIlvTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiIlvTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisEkVergiIlvTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisEkVergiIlvTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisEkVergiIlvTop.Properties.NullText = "0,00"
        Me.txtIrsFisEkVergiIlvTop.Properties.ReadOnly = True
        Me.txtIrsFisEkVergiIlvTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisEkVergiIlvTop.TabIndex = 19
        '
        'TextEdit27
        '
        Me.TextEdit27.Location = New System.Drawing.Point(652, 60)
        Me.TextEdit27.MenuManager = Me.BarManager1
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.TextEdit27.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TextEdit27.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit27.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit27.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit27.Properties.DisplayFormat.FormatString = "n2"
        Me.TextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit27.Properties.EditFormat.FormatString = "n2"
        Me.TextEdit27.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit27.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.TextEdit27.Properties.MaskSettings.Set("mask", "n2")
        Me.TextEdit27.Properties.NullText = "0,00"
        Me.TextEdit27.Properties.ReadOnly = True
        Me.TextEdit27.Size = New System.Drawing.Size(80, 22)
        Me.TextEdit27.TabIndex = 20
        '
        'txtIrsFisEkVergiTop
        '
        Me.txtIrsFisEkVergiTop.Location = New System.Drawing.Point(652, 84)
        Me.txtIrsFisEkVergiTop.MenuManager = Me.BarManager1
        Me.txtIrsFisEkVergiTop.Name = "txtIrsFisEkVergiTop"
        Me.txtIrsFisEkVergiTop.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtIrsFisEkVergiTop.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtIrsFisEkVergiTop.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtIrsFisEkVergiTop.Properties.Appearance.Options.UseBackColor = True
        Me.txtIrsFisEkVergiTop.Properties.Appearance.Options.UseFont = True
        Me.txtIrsFisEkVergiTop.Properties.Appearance.Options.UseForeColor = True
        Me.txtIrsFisEkVergiTop.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisEkVergiTop.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisEkVergiTop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiTop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiTop.Properties.EditFormat.FormatString = "n2"
        Me.txtIrsFisEkVergiTop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtIrsFisEkVergiTop.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtIrsFisEkVergiTop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtIrsFisEkVergiTop.Properties.MaskSettings.Set("mask", "n2")
        Me.txtIrsFisEkVergiTop.Properties.NullText = "0,00"
        Me.txtIrsFisEkVergiTop.Properties.ReadOnly = True
        Me.txtIrsFisEkVergiTop.Size = New System.Drawing.Size(80, 22)
        Me.txtIrsFisEkVergiTop.TabIndex = 21
        '
        'txtOdenecekVergi
        '
        Me.txtOdenecekVergi.Location = New System.Drawing.Point(652, 108)
        Me.txtOdenecekVergi.MenuManager = Me.BarManager1
        Me.txtOdenecekVergi.Name = "txtOdenecekVergi"
        Me.txtOdenecekVergi.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtOdenecekVergi.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.txtOdenecekVergi.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.txtOdenecekVergi.Properties.Appearance.Options.UseBackColor = True
        Me.txtOdenecekVergi.Properties.Appearance.Options.UseFont = True
        Me.txtOdenecekVergi.Properties.Appearance.Options.UseForeColor = True
        Me.txtOdenecekVergi.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOdenecekVergi.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtOdenecekVergi.Properties.DisplayFormat.FormatString = "n2"
        Me.txtOdenecekVergi.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtOdenecekVergi.Properties.EditFormat.FormatString = "n2"
        Me.txtOdenecekVergi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtOdenecekVergi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtOdenecekVergi.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtOdenecekVergi.Properties.MaskSettings.Set("mask", "n2")
        Me.txtOdenecekVergi.Properties.NullText = "0,00"
        Me.txtOdenecekVergi.Properties.ReadOnly = True
        Me.txtOdenecekVergi.Size = New System.Drawing.Size(80, 22)
        Me.txtOdenecekVergi.TabIndex = 22
        '
        'tabDuzenleme
        '
        Me.tabDuzenleme.Controls.Add(Me.LabelControl15)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl57)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl117)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisOnayNot)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisKontNot)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisHazNot)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisHazTar)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisKontTar)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisOnayTar)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisOnayKod)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisKontKod)
        Me.tabDuzenleme.Controls.Add(Me.txtIrsFisHazKod)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl129)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl130)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl131)
        Me.tabDuzenleme.ImageOptions.Image = CType(resources.GetObject("tabDuzenleme.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDuzenleme.Name = "tabDuzenleme"
        Me.tabDuzenleme.Size = New System.Drawing.Size(1648, 200)
        Me.tabDuzenleme.Text = "&Düzenleme Bilgileri"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(512, 19)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl15.TabIndex = 74
        Me.LabelControl15.Text = "Açıklama"
        '
        'LabelControl57
        '
        Me.LabelControl57.Location = New System.Drawing.Point(291, 19)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl57.TabIndex = 73
        Me.LabelControl57.Text = "Tarih"
        '
        'LabelControl117
        '
        Me.LabelControl117.Location = New System.Drawing.Point(148, 19)
        Me.LabelControl117.Name = "LabelControl117"
        Me.LabelControl117.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl117.TabIndex = 72
        Me.LabelControl117.Text = "Kod"
        '
        'txtIrsFisOnayNot
        '
        Me.txtIrsFisOnayNot.EnterMoveNextControl = True
        Me.txtIrsFisOnayNot.Location = New System.Drawing.Point(389, 90)
        Me.txtIrsFisOnayNot.Name = "txtIrsFisOnayNot"
        Me.txtIrsFisOnayNot.Properties.MaxLength = 80
        Me.txtIrsFisOnayNot.Size = New System.Drawing.Size(287, 22)
        Me.txtIrsFisOnayNot.TabIndex = 8
        '
        'txtIrsFisKontNot
        '
        Me.txtIrsFisKontNot.EnterMoveNextControl = True
        Me.txtIrsFisKontNot.Location = New System.Drawing.Point(389, 64)
        Me.txtIrsFisKontNot.Name = "txtIrsFisKontNot"
        Me.txtIrsFisKontNot.Properties.MaxLength = 80
        Me.txtIrsFisKontNot.Size = New System.Drawing.Size(287, 22)
        Me.txtIrsFisKontNot.TabIndex = 5
        '
        'txtIrsFisHazNot
        '
        Me.txtIrsFisHazNot.EnterMoveNextControl = True
        Me.txtIrsFisHazNot.Location = New System.Drawing.Point(389, 38)
        Me.txtIrsFisHazNot.Name = "txtIrsFisHazNot"
        Me.txtIrsFisHazNot.Properties.MaxLength = 80
        Me.txtIrsFisHazNot.Size = New System.Drawing.Size(287, 22)
        Me.txtIrsFisHazNot.TabIndex = 2
        '
        'txtIrsFisHazTar
        '
        Me.txtIrsFisHazTar.EditValue = Nothing
        Me.txtIrsFisHazTar.Location = New System.Drawing.Point(223, 38)
        Me.txtIrsFisHazTar.Name = "txtIrsFisHazTar"
        Me.txtIrsFisHazTar.Properties.AutoHeight = False
        EditorButtonImageOptions1.Image = Global.LanroTia.My.Resources.Resources.adateoccurring_16x16
        Me.txtIrsFisHazTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisHazTar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisHazTar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisHazTar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtIrsFisHazTar.Properties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisHazTar.Size = New System.Drawing.Size(160, 20)
        Me.txtIrsFisHazTar.TabIndex = 1
        '
        'txtIrsFisKontTar
        '
        Me.txtIrsFisKontTar.EditValue = Nothing
        Me.txtIrsFisKontTar.Location = New System.Drawing.Point(223, 64)
        Me.txtIrsFisKontTar.Name = "txtIrsFisKontTar"
        Me.txtIrsFisKontTar.Properties.AutoHeight = False
        EditorButtonImageOptions2.Image = Global.LanroTia.My.Resources.Resources.adateoccurring_16x16
        Me.txtIrsFisKontTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisKontTar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisKontTar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKontTar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtIrsFisKontTar.Properties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisKontTar.Size = New System.Drawing.Size(160, 20)
        Me.txtIrsFisKontTar.TabIndex = 4
        '
        'txtIrsFisOnayTar
        '
        Me.txtIrsFisOnayTar.EditValue = Nothing
        Me.txtIrsFisOnayTar.Location = New System.Drawing.Point(223, 90)
        Me.txtIrsFisOnayTar.Name = "txtIrsFisOnayTar"
        Me.txtIrsFisOnayTar.Properties.AutoHeight = False
        EditorButtonImageOptions3.Image = Global.LanroTia.My.Resources.Resources.adateoccurring_16x16
        Me.txtIrsFisOnayTar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisOnayTar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisOnayTar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtIrsFisOnayTar.Properties.UseMaskAsDisplayFormat = True
        Me.txtIrsFisOnayTar.Size = New System.Drawing.Size(160, 20)
        Me.txtIrsFisOnayTar.TabIndex = 7
        '
        'txtIrsFisOnayKod
        '
        Me.txtIrsFisOnayKod.EnterMoveNextControl = True
        Me.txtIrsFisOnayKod.Location = New System.Drawing.Point(97, 90)
        Me.txtIrsFisOnayKod.Name = "txtIrsFisOnayKod"
        Me.txtIrsFisOnayKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 25, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisOnayKod.Properties.MaxLength = 40
        Me.txtIrsFisOnayKod.Size = New System.Drawing.Size(120, 22)
        Me.txtIrsFisOnayKod.TabIndex = 6
        '
        'txtIrsFisKontKod
        '
        Me.txtIrsFisKontKod.EnterMoveNextControl = True
        Me.txtIrsFisKontKod.Location = New System.Drawing.Point(97, 64)
        Me.txtIrsFisKontKod.Name = "txtIrsFisKontKod"
        Me.txtIrsFisKontKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 25, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisKontKod.Properties.MaxLength = 40
        Me.txtIrsFisKontKod.Size = New System.Drawing.Size(120, 22)
        Me.txtIrsFisKontKod.TabIndex = 3
        '
        'txtIrsFisHazKod
        '
        Me.txtIrsFisHazKod.EnterMoveNextControl = True
        Me.txtIrsFisHazKod.Location = New System.Drawing.Point(97, 38)
        Me.txtIrsFisHazKod.MenuManager = Me.BarManager1
        Me.txtIrsFisHazKod.Name = "txtIrsFisHazKod"
    End Sub
End Class
