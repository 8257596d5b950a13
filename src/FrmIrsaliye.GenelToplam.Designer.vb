Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraLayout
Imports DevExpress.Utils.Menu

Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.IRSFISKDVTUTARI2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IRSFISKDVTUTARI2.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.IRSFISKDVTUTARI2.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.IRSFISKDVTUTARI2.Properties.DisplayFormat.FormatString = "N2"
        Me.IRSFISKDVTUTARI2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISKDVTUTARI2.Properties.EditFormat.FormatString = "N2"
        Me.IRSFISKDVTUTARI2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISKDVTUTARI2.Properties.Mask.UseMaskAsDisplayFormat = True
        CType(Me.IRSFISKDVTUTARI2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        CType(Me.IRSFISKDVTUTARI2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("mask", "N2")
        Me.IRSFISKDVTUTARI2.Properties.NullText = "0,00"
        Me.IRSFISKDVTUTARI2.Properties.ReadOnly = True
        Me.IRSFISKDVTUTARI2.Size = New System.Drawing.Size(152, 24)
        Me.IRSFISKDVTUTARI2.TabIndex = 1
        '
        'LabelControl82
        '
        Me.LabelControl82.Location = New System.Drawing.Point(27, 113)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl82.TabIndex = 0
        Me.LabelControl82.Text = "Genel Toplam"
        '
        'IRSFISMALTOP2
        '
        Me.IRSFISMALTOP2.EnterMoveNextControl = True
        Me.IRSFISMALTOP2.Location = New System.Drawing.Point(131, 6)
        Me.IRSFISMALTOP2.MenuManager = Me.BarManager1
        Me.IRSFISMALTOP2.Name = "IRSFISMALTOP2"
        Me.IRSFISMALTOP2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.IRSFISMALTOP2.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.IRSFISMALTOP2.Properties.Appearance.Options.UseBackColor = True
        Me.IRSFISMALTOP2.Properties.Appearance.Options.UseFont = True
        Me.IRSFISMALTOP2.Properties.Appearance.Options.UseTextOptions = True
        Me.IRSFISMALTOP2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IRSFISMALTOP2.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.IRSFISMALTOP2.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.IRSFISMALTOP2.Properties.DisplayFormat.FormatString = "N2"
        Me.IRSFISMALTOP2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISMALTOP2.Properties.EditFormat.FormatString = "N2"
        Me.IRSFISMALTOP2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISMALTOP2.Properties.Mask.UseMaskAsDisplayFormat = True
        CType(Me.IRSFISMALTOP2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        CType(Me.IRSFISMALTOP2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("mask", "N2")
        Me.IRSFISMALTOP2.Properties.NullText = "0,00"
        Me.IRSFISMALTOP2.Properties.ReadOnly = True
        Me.IRSFISMALTOP2.Size = New System.Drawing.Size(152, 24)
        Me.IRSFISMALTOP2.TabIndex = 1
        '
        'IRSFISGENMASTOP2
        '
        Me.IRSFISGENMASTOP2.EnterMoveNextControl = True
        Me.IRSFISGENMASTOP2.Location = New System.Drawing.Point(131, 58)
        Me.IRSFISGENMASTOP2.Name = "IRSFISGENMASTOP2"
        Me.IRSFISGENMASTOP2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.IRSFISGENMASTOP2.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.IRSFISGENMASTOP2.Properties.Appearance.Options.UseBackColor = True
        Me.IRSFISGENMASTOP2.Properties.Appearance.Options.UseFont = True
        Me.IRSFISGENMASTOP2.Properties.Appearance.Options.UseTextOptions = True
        Me.IRSFISGENMASTOP2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IRSFISGENMASTOP2.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.IRSFISGENMASTOP2.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.IRSFISGENMASTOP2.Properties.DisplayFormat.FormatString = "N2"
        Me.IRSFISGENMASTOP2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISGENMASTOP2.Properties.EditFormat.FormatString = "N2"
        Me.IRSFISGENMASTOP2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISGENMASTOP2.Properties.Mask.UseMaskAsDisplayFormat = True
        CType(Me.IRSFISGENMASTOP2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        CType(Me.IRSFISGENMASTOP2.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("mask", "N2")
        Me.IRSFISGENMASTOP2.Properties.NullText = "0,00"
        Me.IRSFISGENMASTOP2.Properties.ReadOnly = True
        Me.IRSFISGENMASTOP2.Size = New System.Drawing.Size(152, 24)
        Me.IRSFISGENMASTOP2.TabIndex = 1
        '
        'IRSFISINDTOP
        '
        Me.IRSFISINDTOP.EnterMoveNextControl = True
        Me.IRSFISINDTOP.Location = New System.Drawing.Point(131, 32)
        Me.IRSFISINDTOP.Name = "IRSFISINDTOP"
        Me.IRSFISINDTOP.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.IRSFISINDTOP.Properties.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold)
        Me.IRSFISINDTOP.Properties.Appearance.Options.UseBackColor = True
        Me.IRSFISINDTOP.Properties.Appearance.Options.UseFont = True
        Me.IRSFISINDTOP.Properties.Appearance.Options.UseTextOptions = True
        Me.IRSFISINDTOP.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.IRSFISINDTOP.Properties.AppearanceReadOnly.ForeColor = DevExpress.LookAndFeel.DXSkinColors.ForeColors.Question
        Me.IRSFISINDTOP.Properties.AppearanceReadOnly.Options.UseForeColor = True
        Me.IRSFISINDTOP.Properties.DisplayFormat.FormatString = "N2"
        Me.IRSFISINDTOP.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISINDTOP.Properties.EditFormat.FormatString = "N2"
        Me.IRSFISINDTOP.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.IRSFISINDTOP.Properties.Mask.UseMaskAsDisplayFormat = True
        CType(Me.IRSFISINDTOP.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        CType(Me.IRSFISINDTOP.Properties.MaskSettings, DevExpress.Data.Mask.Internal.MaskSettings(Of DevExpress.XtraEditors.Mask.MaskType)).[Set]("mask", "N2")
        Me.IRSFISINDTOP.Properties.NullText = "0,00"
        Me.IRSFISINDTOP.Properties.ReadOnly = True
        Me.IRSFISINDTOP.Size = New System.Drawing.Size(152, 24)
        Me.IRSFISINDTOP.TabIndex = 1
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem12)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'LayoutControlGroup14
        '
        Me.LayoutControlGroup14.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup14.GroupBordersVisible = False
        Me.LayoutControlGroup14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup14.Name = "LayoutControlGroup14"
        Me.LayoutControlGroup14.Size = New System.Drawing.Size(180, 120)
        '
        'GroupControl18
        '
        Me.GroupControl18.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl18.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl18.Controls.Add(Me.XtraTabControl3)
        Me.GroupControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl18.Location = New System.Drawing.Point(0, 259)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(1650, 321)
        Me.GroupControl18.TabIndex = 0
        Me.GroupControl18.Text = "Kalem Bilgileri"
        '
        'txtIrsFisFatRefNo
        '
        Me.txtIrsFisFatRefNo.EnterMoveNextControl = True
        Me.txtIrsFisFatRefNo.Location = New System.Drawing.Point(324, 43)
        Me.txtIrsFisFatRefNo.Name = "txtIrsFisFatRefNo"
        Me.txtIrsFisFatRefNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIrsFisFatRefNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtIrsFisFatRefNo.Properties.AutoHeight = False
        EditorButtonImageOptions11.Image = Global.LanroTia.My.Resources.Resources.boreport2_16x16
        EditorButtonImageOptions12.Image = Global.LanroTia.My.Resources.Resources.print_16x16
        Me.txtIrsFisFatRefNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtIrsFisFatRefNo.Properties.ReadOnly = True
        Me.txtIrsFisFatRefNo.Size = New System.Drawing.Size(100, 20)
        Me.txtIrsFisFatRefNo.TabIndex = 13
        '
        'FrmIrsaliye
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1650, 726)
        Me.Controls.Add(Me.GroupControl18)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmIrsaliye.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmIrsaliye"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "İrsaliye"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabFisBilgileri.ResumeLayout(False)
        Me.tabFisBilgileri.PerformLayout()
        CType(Me.txtIrsFisAnaDepo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.GroupControl17.PerformLayout()
        CType(Me.txtEposta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGonderimSekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEFatFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisSatKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtodemesekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtteslimatsekli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisFatTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisFatTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisVadeTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisVadeTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisCarKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTcKimlikNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisVerHesaNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisVerDaire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtsirket.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisFatKont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatFisIptalFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvDahilFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisBasFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisFatNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKapFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisCarUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEvrakNo3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisSaat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEvrakNo2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEvrakNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEkBilgiler.ResumeLayout(False)
        Me.tabEkBilgiler.PerformLayout()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl13.PerformLayout()
        CType(Me.txtIrsFisOzKod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOzKod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOzKod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.GroupControl14.PerformLayout()
        CType(Me.txtIrsFisDisKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisDisTip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisMasMer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisPartiKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txIrsFisOdemeKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIletisim.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtAdrTasTarih.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdrTasTarih.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdrTasTakipNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdrTasVerHNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdrTasYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdrTasKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpFatAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFatAdr.ResumeLayout(False)
        Me.grpFatAdr.PerformLayout()
        CType(Me.txtFatAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdresNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrIl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdr3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatPostaKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrIlce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatAdrUlke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSevkAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSevkAdr.ResumeLayout(False)
        Me.grpSevkAdr.PerformLayout()
        CType(Me.txtSevkAdrTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkYetkili.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdresNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkIl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkAdres3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkIlce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkPostaKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSevkUlke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTasiyici.ResumeLayout(False)
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl11.PerformLayout()
        CType(Me.txtAracPlaka.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl19.ResumeLayout(False)
        Me.GroupControl19.PerformLayout()
        CType(Me.txtSurucuSoyadı.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurucuTcNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurucuAdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurucuKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl20.ResumeLayout(False)
        Me.GroupControl20.PerformLayout()
        CType(Me.txtTeslimEden.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVergiKimlikNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTasiyiciUnvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTasiyiciKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVergiKimlikTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDovizBilgileri.ResumeLayout(False)
        Me.tabDovizBilgileri.PerformLayout()
        CType(Me.txtIrsFisDovKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisDovTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisDovTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisDovTur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisDovKur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GridControl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDovizBilgileri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisGenDovTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabVergiler.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.txtIrsFisTopOtv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOtvFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOtvKdvBlokaj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.txtIrsFisTevfikatFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTevOran.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTevNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTevTutar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.GridControl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtIrsFisKdvVadeTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvVadeTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvVadeTutari.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisVadeKdvOrani.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvOrani.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetayBilgi.ResumeLayout(False)
        Me.tabToplamlar.ResumeLayout(False)
        Me.tabToplamlar.PerformLayout()
        CType(Me.txtIrsFisMalTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKalIndYTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKalIndTTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisSatIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisGenIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisSatMasTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisGenMasTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisAraToplam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvMatrahi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvTutari.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisBrutToplam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvAltiIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKdvAltiEkTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisGenToplam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEkVergiIndTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEkVergiIlvTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisEkVergiTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOdenecekVergi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDuzenleme.ResumeLayout(False)
        Me.tabDuzenleme.PerformLayout()
        CType(Me.txtIrsFisOnayNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKontNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisHazNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisHazTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisHazTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKontTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKontTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOnayTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisOnayKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKontKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisHazKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabIndirimler.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtIskontoTutar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIskontoYuzde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBaglatiBilgileri.ResumeLayout(False)
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl2.ResumeLayout(False)
        Me.XtraTabPage6.ResumeLayout(False)
        Me.XtraTabPage6.PerformLayout()
        CType(Me.txtIrsFisFatFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTrnTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisIsyKod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTrnRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisSevNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTrnTar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISEVRAKTIPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISFATTIPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISSTKTIPI.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISSTKFISFLAG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISKAYONC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisIadeFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisGcFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisStkRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIrsFisKaynak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        Me.XtraTabPage7.PerformLayout()
        CType(Me.chkirsfis2faturalasti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtirsfis2carrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISSTKREFNO2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtirsfis2muhrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISREFNO2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl3.ResumeLayout(False)
        Me.XtraTabPage8.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewIrsaliyeKalem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stkkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stkcinsi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secbirim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.depokod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ozdes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.benzer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secfiyat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dovizkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.doviztur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ozelkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kdv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.parti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.masmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.serino1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.serino2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.renkbeden1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.renkbeden2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.renkbeden3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.renkbeden4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.renkbeden5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.saticikod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.odemekod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.muhasebekod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.otvvergikod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dovizkuru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seckodtip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl.ResumeLayout(False)
        Me.tabCari.ResumeLayout(False)
        Me.tabUrun.ResumeLayout(False)
        Me.tabNot.ResumeLayout(False)
        CType(Me.txtNot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.GroupControl16.PerformLayout()
        CType(Me.IRSFISGENTOPLAM2DOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISKDVTUTARI2DOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISMALTOP2DOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISGENMASTOP2DOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISINDTOPDOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        Me.GroupControl15.PerformLayout()
        CType(Me.IRSFISGENTOPLAM2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISKDVTUTARI2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISMALTOP2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISGENMASTOP2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IRSFISINDTOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        CType(Me.txtIrsFisFatRefNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
