Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions95 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions96 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions97 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions98 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject113 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject114 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject115 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        txtIrsFisHazKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", 25, True, True, False, EditorButtonImageOptions95, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), SerializableAppearanceObject100, SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        CType(txtIrsFisHazKod.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).MaxLength = 40
        txtIrsFisHazKod.Size = New System.Drawing.Size(120, 22)
        txtIrsFisHazKod.TabIndex = 0
        '
        'LabelControl129
        '
        LabelControl129.Location = New System.Drawing.Point(18, 93)
        LabelControl129.Name = "LabelControl129"
        LabelControl129.Size = New System.Drawing.Size(52, 13)
        LabelControl129.TabIndex = 71
        LabelControl129.Text = "Onaylayan"
        '
        'LabelControl130
        '
        LabelControl130.Location = New System.Drawing.Point(18, 67)
        LabelControl130.Name = "LabelControl130"
        LabelControl130.Size = New System.Drawing.Size(61, 13)
        LabelControl130.TabIndex = 70
        LabelControl130.Text = "Kontrol Eden"
        '
        'LabelControl131
        '
        LabelControl131.Location = New System.Drawing.Point(18, 41)
        LabelControl131.Name = "LabelControl131"
        LabelControl131.Size = New System.Drawing.Size(50, 13)
        LabelControl131.TabIndex = 69
        LabelControl131.Text = "Hazırlayan"
        '
        'tabIndirimler
        '
        tabIndirimler.Controls.Add(GroupControl2)
        tabIndirimler.ImageOptions.Image = CType(resources.GetObject("tabIndirimler.ImageOptions.Image"), System.Drawing.Image)
        tabIndirimler.Name = "tabIndirimler"
        tabIndirimler.Size = New System.Drawing.Size(1648, 200)
        tabIndirimler.Text = "&İndirimler"
        '
        'GroupControl2
        '
        GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        GroupControl2.Controls.Add(LabelControl78)
        GroupControl2.Controls.Add(LabelControl128)
        GroupControl2.Controls.Add(txtIskontoTutar)
        GroupControl2.Controls.Add(txtIskontoYuzde)
        GroupControl2.Location = New System.Drawing.Point(12, 8)
        GroupControl2.Name = "GroupControl2"
        GroupControl2.Size = New System.Drawing.Size(310, 126)
        GroupControl2.TabIndex = 0
        GroupControl2.Text = "Genel İndirmler"
        '
        'LabelControl78
        '
        LabelControl78.Location = New System.Drawing.Point(16, 66)
        LabelControl78.Name = "LabelControl78"
        LabelControl78.Size = New System.Drawing.Size(97, 13)
        LabelControl78.TabIndex = 0
        LabelControl78.Text = "Genel İskonto Tutarı"
        '
        'LabelControl128
        '
        LabelControl128.Location = New System.Drawing.Point(16, 40)
        LabelControl128.Name = "LabelControl128"
        LabelControl128.Size = New System.Drawing.Size(88, 13)
        LabelControl128.TabIndex = 1
        LabelControl128.Text = "Genel İskonto (%)"
        '
        'txtIskontoTutar
        '
        txtIskontoTutar.EditValue = "0,00"
        txtIskontoTutar.EnterMoveNextControl = True
        txtIskontoTutar.Location = New System.Drawing.Point(125, 63)
        txtIskontoTutar.MenuManager = BarManager1
        txtIskontoTutar.Name = "txtIskontoTutar"
        txtIskontoTutar.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        txtIskontoTutar.Properties.Appearance.Options.UseTextOptions = True
        txtIskontoTutar.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIskontoTutar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        txtIskontoTutar.Properties.DisplayFormat.FormatString = "n2"
        txtIskontoTutar.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        txtIskontoTutar.Properties.EditFormat.FormatString = "n2"
        txtIskontoTutar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        txtIskontoTutar.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        txtIskontoTutar.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        txtIskontoTutar.Properties.MaskSettings.Set("mask", "n2")
        txtIskontoTutar.Size = New System.Drawing.Size(167, 22)
        txtIskontoTutar.TabIndex = 1
        '
        'txtIskontoYuzde
        '
        txtIskontoYuzde.EditValue = "0,00"
        txtIskontoYuzde.EnterMoveNextControl = True
        txtIskontoYuzde.Location = New System.Drawing.Point(125, 37)
        txtIskontoYuzde.Name = "txtIskontoYuzde"
        txtIskontoYuzde.Properties.Appearance.Options.UseTextOptions = True
        txtIskontoYuzde.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIskontoYuzde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        txtIskontoYuzde.Properties.DisplayFormat.FormatString = "n2"
        txtIskontoYuzde.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        txtIskontoYuzde.Properties.EditFormat.FormatString = "n2"
        txtIskontoYuzde.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        txtIskontoYuzde.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        txtIskontoYuzde.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        txtIskontoYuzde.Properties.MaskSettings.Set("mask", "n2")
        txtIskontoYuzde.Size = New System.Drawing.Size(167, 22)
        txtIskontoYuzde.TabIndex = 0
        '
        'tabBaglatiBilgileri
        '
        tabBaglatiBilgileri.Controls.Add(XtraTabControl2)
        tabBaglatiBilgileri.ImageOptions.Image = CType(resources.GetObject("tabBaglatiBilgileri.ImageOptions.Image"), System.Drawing.Image)
        tabBaglatiBilgileri.Name = "tabBaglatiBilgileri"
        tabBaglatiBilgileri.Size = New System.Drawing.Size(1648, 200)
        tabBaglatiBilgileri.Text = "&Bağlantı Bilgileri"
        '
        'XtraTabControl2
        '
        XtraTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        XtraTabControl2.Location = New System.Drawing.Point(0, 0)
        XtraTabControl2.Name = "XtraTabControl2"
        XtraTabControl2.SelectedTabPage = XtraTabPage6
        XtraTabControl2.Size = New System.Drawing.Size(1648, 200)
        XtraTabControl2.TabIndex = 0
        XtraTabControl2.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage6, XtraTabPage7})
        '
        'XtraTabPage6
        '
        XtraTabPage6.Controls.Add(txtIrsFisFatRefNo)
        XtraTabPage6.Controls.Add(txtIrsFisFatFlag)
        XtraTabPage6.Controls.Add(txtIrsFisTrnTipi)
        XtraTabPage6.Controls.Add(txtIrsFisIsyKod)
        XtraTabPage6.Controls.Add(LabelControl43)
        XtraTabPage6.Controls.Add(LabelControl42)
        XtraTabPage6.Controls.Add(LabelControl50)
        XtraTabPage6.Controls.Add(LabelControl48)
        XtraTabPage6.Controls.Add(LabelControl47)
        XtraTabPage6.Controls.Add(LabelControl49)
        XtraTabPage6.Controls.Add(LabelControl41)
        XtraTabPage6.Controls.Add(LabelControl40)
        XtraTabPage6.Controls.Add(txtIrsFisTrnRefNo)
        XtraTabPage6.Controls.Add(txtIrsFisSevNo)
        XtraTabPage6.Controls.Add(txtIrsFisTrnTar)
        XtraTabPage6.Controls.Add(txtIrsFisRefNo)
        XtraTabPage6.Controls.Add(LabelControl6)
        XtraTabPage6.Controls.Add(LabelControl4)
        XtraTabPage6.Controls.Add(LabelControl5)
        XtraTabPage6.Controls.Add(LabelControl3)
        XtraTabPage6.Controls.Add(LabelControl2)
        XtraTabPage6.Controls.Add(LabelControl1)
        XtraTabPage6.Controls.Add(LabelControl45)
        XtraTabPage6.Controls.Add(LabelControl12)
        XtraTabPage6.Controls.Add(LabelControl11)
        XtraTabPage6.Controls.Add(IRSFISEVRAKTIPI)
        XtraTabPage6.Controls.Add(IRSFISFATTIPI)
        XtraTabPage6.Controls.Add(IRSFISSTKTIPI)
        XtraTabPage6.Controls.Add(IRSFISSTKFISFLAG)
        XtraTabPage6.Controls.Add(IRSFISKAYONC)
        XtraTabPage6.Controls.Add(txtIrsFisIadeFlag)
        XtraTabPage6.Controls.Add(txtIrsFisGcFlag)
        XtraTabPage6.Controls.Add(txtIrsFisTipi)
        XtraTabPage6.Controls.Add(txtIrsFisStkRefNo)
        XtraTabPage6.Controls.Add(txtIrsFisKaynak)
        XtraTabPage6.Name = "XtraTabPage6"
        XtraTabPage6.Size = New System.Drawing.Size(1646, 176)
        XtraTabPage6.Text = "1. Şirket"
        '
        'txtIrsFisFatFlag
        '
        txtIrsFisFatFlag.Location = New System.Drawing.Point(218, 68)
        txtIrsFisFatFlag.Name = "txtIrsFisFatFlag"
        txtIrsFisFatFlag.Properties.Caption = "Faturalaştı mı?"
        txtIrsFisFatFlag.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisFatFlag.Properties.ReadOnly = True
        txtIrsFisFatFlag.Size = New System.Drawing.Size(132, 20)
        txtIrsFisFatFlag.TabIndex = 5
        '
        'txtIrsFisTrnTipi
        '
        txtIrsFisTrnTipi.Location = New System.Drawing.Point(440, 67)
        txtIrsFisTrnTipi.MenuManager = BarManager1
        txtIrsFisTrnTipi.Name = "txtIrsFisTrnTipi"
        txtIrsFisTrnTipi.Properties.Caption = "Transfer Edildi"
        txtIrsFisTrnTipi.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisTrnTipi.Properties.ReadOnly = True
        txtIrsFisTrnTipi.Size = New System.Drawing.Size(127, 20)
        txtIrsFisTrnTipi.TabIndex = 5
        '
        'txtIrsFisIsyKod
        '
        txtIrsFisIsyKod.Location = New System.Drawing.Point(104, 93)
        txtIrsFisIsyKod.MenuManager = BarManager1
        txtIrsFisIsyKod.Name = "txtIrsFisIsyKod"
        txtIrsFisIsyKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions96, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), SerializableAppearanceObject104, SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtIrsFisIsyKod.Size = New System.Drawing.Size(100, 22)
        txtIrsFisIsyKod.TabIndex = 0
        '
        'LabelControl43
        '
        LabelControl43.Location = New System.Drawing.Point(220, 18)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New System.Drawing.Size(75, 13)
        LabelControl43.TabIndex = 3
        LabelControl43.Text = "Ürün Fiş Ref No"
        '
        'LabelControl42
        '
        LabelControl42.Location = New System.Drawing.Point(220, 44)
        LabelControl42.Name = "LabelControl42"
        LabelControl42.Size = New System.Drawing.Size(84, 13)
        LabelControl42.TabIndex = 3
        LabelControl42.Text = "Fatura Fiş Ref No"
        '
        'LabelControl50
        '
        LabelControl50.Location = New System.Drawing.Point(440, 44)
        LabelControl50.Name = "LabelControl50"
        LabelControl50.Size = New System.Drawing.Size(77, 13)
        LabelControl50.TabIndex = 3
        LabelControl50.Text = "Transfer Ref No"
        '
        'LabelControl48
        '
        LabelControl48.Location = New System.Drawing.Point(10, 97)
        LabelControl48.Name = "LabelControl48"
        LabelControl48.Size = New System.Drawing.Size(54, 13)
        LabelControl48.TabIndex = 3
        LabelControl48.Text = "İşyeri Kodu"
        '
        'LabelControl47
        '
        LabelControl47.Location = New System.Drawing.Point(10, 71)
        LabelControl47.Name = "LabelControl47"
        LabelControl47.Size = New System.Drawing.Size(48, 13)
        LabelControl47.TabIndex = 3
        LabelControl47.Text = "Seviye No"
        '
        'LabelControl49
        '
        LabelControl49.Location = New System.Drawing.Point(440, 18)
        LabelControl49.Name = "LabelControl49"
        LabelControl49.Size = New System.Drawing.Size(70, 13)
        LabelControl49.TabIndex = 3
        LabelControl49.Text = "Transfer Tarihi"
        '
        'LabelControl41
        '
        LabelControl41.Location = New System.Drawing.Point(10, 44)
        LabelControl41.Name = "LabelControl41"
        LabelControl41.Size = New System.Drawing.Size(87, 13)
        LabelControl41.TabIndex = 3
        LabelControl41.Text = "İrsaliye Fiş Ref No"
        '
        'LabelControl40
        '
        LabelControl40.Location = New System.Drawing.Point(10, 18)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New System.Drawing.Size(78, 13)
        LabelControl40.TabIndex = 3
        LabelControl40.Text = "Kaynak Program"
        '
        'txtIrsFisTrnRefNo
        '
        txtIrsFisTrnRefNo.EnterMoveNextControl = True
        txtIrsFisTrnRefNo.Location = New System.Drawing.Point(554, 41)
        txtIrsFisTrnRefNo.Name = "txtIrsFisTrnRefNo"
        txtIrsFisTrnRefNo.Properties.Appearance.Options.UseTextOptions = True
        txtIrsFisTrnRefNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisTrnRefNo.Properties.ReadOnly = True
        txtIrsFisTrnRefNo.Size = New System.Drawing.Size(100, 22)
        txtIrsFisTrnRefNo.TabIndex = 8
        '
        'txtIrsFisSevNo
        '
        txtIrsFisSevNo.Location = New System.Drawing.Point(104, 67)
        txtIrsFisSevNo.Name = "txtIrsFisSevNo"
        txtIrsFisSevNo.Properties.Appearance.Options.UseTextOptions = True
        txtIrsFisSevNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisSevNo.Properties.ReadOnly = True
        txtIrsFisSevNo.Size = New System.Drawing.Size(100, 22)
        txtIrsFisSevNo.TabIndex = 5
        '
        'txtIrsFisTrnTar
        '
        txtIrsFisTrnTar.Location = New System.Drawing.Point(554, 15)
        txtIrsFisTrnTar.Name = "txtIrsFisTrnTar"
        txtIrsFisTrnTar.Properties.ReadOnly = True
        txtIrsFisTrnTar.Size = New System.Drawing.Size(100, 22)
        txtIrsFisTrnTar.TabIndex = 7
        '
        'txtIrsFisRefNo
        '
        txtIrsFisRefNo.EnterMoveNextControl = True
        txtIrsFisRefNo.Location = New System.Drawing.Point(104, 41)
        txtIrsFisRefNo.Name = "txtIrsFisRefNo"
        txtIrsFisRefNo.Properties.Appearance.Options.UseTextOptions = True
        txtIrsFisRefNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisRefNo.Properties.ReadOnly = True
        txtIrsFisRefNo.Size = New System.Drawing.Size(100, 22)
        txtIrsFisRefNo.TabIndex = 1
        '
        'LabelControl6
        '
        LabelControl6.Location = New System.Drawing.Point(810, 92)
        LabelControl6.Name = "LabelControl6"
        LabelControl6.Size = New System.Drawing.Size(70, 13)
        LabelControl6.TabIndex = 1
        LabelControl6.Text = "İrs.E-Evrak No"
        LabelControl6.Visible = False
        '
        'LabelControl4
        '
        LabelControl4.Location = New System.Drawing.Point(679, 116)
        LabelControl4.Name = "LabelControl4"
        LabelControl4.Size = New System.Drawing.Size(60, 13)
        LabelControl4.TabIndex = 1
        LabelControl4.Text = "İrs.Evrak No"
        LabelControl4.Visible = False
        '
        'LabelControl5
        '
        LabelControl5.Location = New System.Drawing.Point(810, 67)
        LabelControl5.Name = "LabelControl5"
        LabelControl5.Size = New System.Drawing.Size(67, 13)
        LabelControl5.TabIndex = 1
        LabelControl5.Text = "Fatura Fiş Tipi"
        LabelControl5.Visible = False
        '
        'LabelControl3
        '
        LabelControl3.Location = New System.Drawing.Point(810, 40)
        LabelControl3.Name = "LabelControl3"
        LabelControl3.Size = New System.Drawing.Size(56, 13)
        LabelControl3.TabIndex = 1
        LabelControl3.Text = "Stok Fiş Tipi"
        LabelControl3.Visible = False
        '
        'LabelControl2
        '
        LabelControl2.Location = New System.Drawing.Point(810, 14)
        LabelControl2.Name = "LabelControl2"
        LabelControl2.Size = New System.Drawing.Size(48, 13)
        LabelControl2.TabIndex = 1
        LabelControl2.Text = "StkFisFlag"
        LabelControl2.Visible = False
        '
        'LabelControl1
        '
        LabelControl1.Location = New System.Drawing.Point(679, 92)
        LabelControl1.Name = "LabelControl1"
        LabelControl1.Size = New System.Drawing.Size(50, 13)
        LabelControl1.TabIndex = 1
        LabelControl1.Text = "Kayıt Önc."
        LabelControl1.Visible = False
        '
        'LabelControl45
        '
        LabelControl45.Location = New System.Drawing.Point(679, 66)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New System.Drawing.Size(22, 13)
        LabelControl45.TabIndex = 1
        LabelControl45.Text = "İade"
        LabelControl45.Visible = False
        '
        'LabelControl12
        '
        LabelControl12.Location = New System.Drawing.Point(679, 40)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New System.Drawing.Size(37, 13)
        LabelControl12.TabIndex = 1
        LabelControl12.Text = "GC Flag"
        LabelControl12.Visible = False
        '
        'LabelControl11
        '
        LabelControl11.Location = New System.Drawing.Point(679, 14)
        LabelControl11.Name = "LabelControl11"
        LabelControl11.Size = New System.Drawing.Size(32, 13)
        LabelControl11.TabIndex = 1
        LabelControl11.Text = "Fiş Tipi"
        LabelControl11.Visible = False
        '
        'IRSFISEVRAKTIPI
        '
        IRSFISEVRAKTIPI.Location = New System.Drawing.Point(742, 113)
        IRSFISEVRAKTIPI.Name = "IRSFISEVRAKTIPI"
        IRSFISEVRAKTIPI.Properties.ReadOnly = True
        IRSFISEVRAKTIPI.Size = New System.Drawing.Size(62, 22)
        IRSFISEVRAKTIPI.TabIndex = 11
        IRSFISEVRAKTIPI.Visible = False
        '
        'IRSFISFATTIPI
        '
        IRSFISFATTIPI.Location = New System.Drawing.Point(883, 64)
        IRSFISFATTIPI.Name = "IRSFISFATTIPI"
        IRSFISFATTIPI.Properties.ReadOnly = True
        IRSFISFATTIPI.Size = New System.Drawing.Size(62, 22)
        IRSFISFATTIPI.TabIndex = 11
        IRSFISFATTIPI.Visible = False
        '
        'IRSFISSTKTIPI
        '
        IRSFISSTKTIPI.Location = New System.Drawing.Point(883, 37)
        IRSFISSTKTIPI.Name = "IRSFISSTKTIPI"
        IRSFISSTKTIPI.Properties.ReadOnly = True
        IRSFISSTKTIPI.Size = New System.Drawing.Size(62, 22)
        IRSFISSTKTIPI.TabIndex = 11
        IRSFISSTKTIPI.Visible = False
        '
        'IRSFISSTKFISFLAG
        '
        IRSFISSTKFISFLAG.Location = New System.Drawing.Point(883, 11)
        IRSFISSTKFISFLAG.Name = "IRSFISSTKFISFLAG"
        IRSFISSTKFISFLAG.Properties.ReadOnly = True
        IRSFISSTKFISFLAG.Size = New System.Drawing.Size(62, 22)
        IRSFISSTKFISFLAG.TabIndex = 11
        IRSFISSTKFISFLAG.Visible = False
        '
        'IRSFISKAYONC
        '
        IRSFISKAYONC.Location = New System.Drawing.Point(742, 89)
        IRSFISKAYONC.Name = "IRSFISKAYONC"
        IRSFISKAYONC.Properties.ReadOnly = True
        IRSFISKAYONC.Size = New System.Drawing.Size(62, 22)
        IRSFISKAYONC.TabIndex = 11
        IRSFISKAYONC.Visible = False
        '
        'txtIrsFisIadeFlag
        '
        txtIrsFisIadeFlag.Location = New System.Drawing.Point(742, 63)
        txtIrsFisIadeFlag.Name = "txtIrsFisIadeFlag"
        txtIrsFisIadeFlag.Properties.ReadOnly = True
        txtIrsFisIadeFlag.Size = New System.Drawing.Size(62, 22)
        txtIrsFisIadeFlag.TabIndex = 11
        txtIrsFisIadeFlag.Visible = False
        '
        'txtIrsFisGcFlag
        '
        txtIrsFisGcFlag.Location = New System.Drawing.Point(742, 37)
        txtIrsFisGcFlag.Name = "txtIrsFisGcFlag"
        txtIrsFisGcFlag.Properties.ReadOnly = True
        txtIrsFisGcFlag.Size = New System.Drawing.Size(62, 22)
        txtIrsFisGcFlag.TabIndex = 10
        txtIrsFisGcFlag.Visible = False
        '
        'txtIrsFisTipi
        '
        txtIrsFisTipi.Location = New System.Drawing.Point(742, 11)
        txtIrsFisTipi.MenuManager = BarManager1
        txtIrsFisTipi.Name = "txtIrsFisTipi"
        txtIrsFisTipi.Properties.ReadOnly = True
        txtIrsFisTipi.Size = New System.Drawing.Size(62, 22)
        txtIrsFisTipi.TabIndex = 9
        txtIrsFisTipi.Visible = False
        '
        'txtIrsFisStkRefNo
        '
        txtIrsFisStkRefNo.EnterMoveNextControl = True
        txtIrsFisStkRefNo.Location = New System.Drawing.Point(324, 15)
        txtIrsFisStkRefNo.Name = "txtIrsFisStkRefNo"
        txtIrsFisStkRefNo.Properties.Appearance.Options.UseTextOptions = True
        txtIrsFisStkRefNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtIrsFisStkRefNo.Properties.AutoHeight = False
        EditorButtonImageOptions97.Image = My.Resources.Resources.boreport2_16x16
        EditorButtonImageOptions98.Image = My.Resources.Resources.print_16x16
        txtIrsFisStkRefNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions97, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter), SerializableAppearanceObject108, SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions98, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject112, SerializableAppearanceObject113, SerializableAppearanceObject114, SerializableAppearanceObject115, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtIrsFisStkRefNo.Properties.ReadOnly = True
        txtIrsFisStkRefNo.Size = New System.Drawing.Size(100, 20)
        txtIrsFisStkRefNo.TabIndex = 2
        '
        'txtIrsFisKaynak
        '
        txtIrsFisKaynak.Location = New System.Drawing.Point(104, 15)
        txtIrsFisKaynak.MenuManager = BarManager1
        txtIrsFisKaynak.Name = "txtIrsFisKaynak"
        txtIrsFisKaynak.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear)})
        txtIrsFisKaynak.Properties.NullText = ""
        txtIrsFisKaynak.Properties.ReadOnly = True
        txtIrsFisKaynak.Size = New System.Drawing.Size(100, 22)
        txtIrsFisKaynak.TabIndex = 0
        '
        'XtraTabPage7
        '
        XtraTabPage7.Controls.Add(chkirsfis2faturalasti)
        XtraTabPage7.Controls.Add(LabelControl52)
        XtraTabPage7.Controls.Add(LabelControl53)
        XtraTabPage7.Controls.Add(LabelControl59)
        XtraTabPage7.Controls.Add(LabelControl60)
        XtraTabPage7.Controls.Add(txtirsfis2carrefno)
        XtraTabPage7.Controls.Add(IRSFISSTKREFNO2)
        XtraTabPage7.Controls.Add(txtirsfis2muhrefno)
        XtraTabPage7.Controls.Add(IRSFISREFNO2)
        XtraTabPage7.Name = "XtraTabPage7"
        XtraTabPage7.PageVisible = False
        XtraTabPage7.Size = New System.Drawing.Size(1646, 176)
        XtraTabPage7.Text = "2. Şirket"
        '
        'chkirsfis2faturalasti
        '
        chkirsfis2faturalasti.Enabled = False
        chkirsfis2faturalasti.Location = New System.Drawing.Point(232, 66)
        chkirsfis2faturalasti.Name = "chkirsfis2faturalasti"
        chkirsfis2faturalasti.Properties.Caption = "Faturalaştı mı?"
        chkirsfis2faturalasti.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        chkirsfis2faturalasti.Size = New System.Drawing.Size(130, 20)
        chkirsfis2faturalasti.TabIndex = 28
        '
        'LabelControl52
        '
        LabelControl52.Enabled = False
        LabelControl52.Location = New System.Drawing.Point(10, 43)
        LabelControl52.Name = "LabelControl52"
        LabelControl52.Size = New System.Drawing.Size(73, 13)
        LabelControl52.TabIndex = 24
        LabelControl52.Text = "Stok Fiş Ref No"
        '
        'LabelControl53
        '
        LabelControl53.Enabled = False
        LabelControl53.Location = New System.Drawing.Point(232, 17)
        LabelControl53.Name = "LabelControl53"
        LabelControl53.Size = New System.Drawing.Size(84, 13)
        LabelControl53.TabIndex = 23
        LabelControl53.Text = "Fatura Fiş Ref No"
        '
        'LabelControl59
        '
        LabelControl59.Enabled = False
        LabelControl59.Location = New System.Drawing.Point(232, 43)
        LabelControl59.Name = "LabelControl59"
        LabelControl59.Size = New System.Drawing.Size(77, 13)
        LabelControl59.TabIndex = 26
        LabelControl59.Text = "Fatura Fiş Tarihi"
        '
        'LabelControl60
        '
        LabelControl60.Enabled = False
        LabelControl60.Location = New System.Drawing.Point(10, 17)
        LabelControl60.Name = "LabelControl60"
        LabelControl60.Size = New System.Drawing.Size(87, 13)
        LabelControl60.TabIndex = 17
        LabelControl60.Text = "İrsaliye Fiş Ref No"
        '
        'txtirsfis2carrefno
        '
        txtirsfis2carrefno.Enabled = False
        txtirsfis2carrefno.EnterMoveNextControl = True
        txtirsfis2carrefno.Location = New System.Drawing.Point(346, 14)
        txtirsfis2carrefno.Name = "txtirsfis2carrefno"
        txtirsfis2carrefno.Properties.Appearance.Options.UseTextOptions = True
        txtirsfis2carrefno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        txtirsfis2carrefno.Size = New System.Drawing.Size(100, 22)
        txtirsfis2carrefno.TabIndex = 14
        '
        'IRSFISSTKREFNO2
        '
        IRSFISSTKREFNO2.Enabled = False
        IRSFISSTKREFNO2.EnterMoveNextControl = True
        IRSFISSTKREFNO2.Location = New System.Drawing.Point(104, 40)
        IRSFISSTKREFNO2.Name = "IRSFISSTKREFNO2"
        IRSFISSTKREFNO2.Properties.Appearance.Options.UseTextOptions = True
        IRSFISSTKREFNO2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        IRSFISSTKREFNO2.Size = New System.Drawing.Size(100, 22)
        IRSFISSTKREFNO2.TabIndex = 8
        '
        'txtirsfis2muhrefno
        '
        txtirsfis2muhrefno.Enabled = False
        txtirsfis2muhrefno.Location = New System.Drawing.Point(346, 40)
        txtirsfis2muhrefno.Name = "txtirsfis2muhrefno"
        txtirsfis2muhrefno.Size = New System.Drawing.Size(100, 22)
        txtirsfis2muhrefno.TabIndex = 7
        '
        'IRSFISREFNO2
        '
        IRSFISREFNO2.Enabled = False
        IRSFISREFNO2.EnterMoveNextControl = True
        IRSFISREFNO2.Location = New System.Drawing.Point(104, 14)
        IRSFISREFNO2.Name = "IRSFISREFNO2"
        IRSFISREFNO2.Properties.Appearance.Options.UseTextOptions = True
        IRSFISREFNO2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        IRSFISREFNO2.Size = New System.Drawing.Size(100, 22)
        IRSFISREFNO2.TabIndex = 15
        '
        'LayoutControlGroup9
        '
        LayoutControlGroup9.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        LayoutControlGroup9.GroupBordersVisible = False
        LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlGroup10, LayoutControlGroup11, LayoutControlGroup12, LayoutControlGroup13})
        LayoutControlGroup9.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup9.Name = "Root"
        LayoutControlGroup9.Size = New System.Drawing.Size(1533, 162)
        LayoutControlGroup9.TextVisible = False
        '
        'LayoutControlGroup10
        '
        LayoutControlGroup10.GroupStyle = DevExpress.Utils.GroupStyle.Card
        LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem50, LayoutControlItem52, LayoutControlItem53})
        LayoutControlGroup10.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup10.Name = "LayoutControlGroup10"
        LayoutControlGroup10.Size = New System.Drawing.Size(239, 162)
        LayoutControlGroup10.Text = "KDV Bilgileri"
        '
        'LayoutControlItem50
        '
        LayoutControlItem50.Control = txtIrsFisKdvOrani
        LayoutControlItem50.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem50.Name = "LayoutControlItem50"
        LayoutControlItem50.Size = New System.Drawing.Size(231, 34)
        LayoutControlItem50.Text = "KDV (%)"
        LayoutControlItem50.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem52
        '
        LayoutControlItem52.Control = txtIrsFisVadeKdvOrani
        LayoutControlItem52.Location = New System.Drawing.Point(0, 34)
        LayoutControlItem52.Name = "LayoutControlItem52"
        LayoutControlItem52.Size = New System.Drawing.Size(231, 69)
        LayoutControlItem52.Text = "KDV Vade (%)"
        LayoutControlItem52.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem53
        '
        LayoutControlItem53.Control = txtIrsFisKdvVadeTutari
        LayoutControlItem53.Location = New System.Drawing.Point(0, 103)
        LayoutControlItem53.Name = "LayoutControlItem53"
        LayoutControlItem53.Size = New System.Drawing.Size(231, 34)
        LayoutControlItem53.Text = "KDV Vade Tutarı"
        LayoutControlItem53.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlGroup11
        '
        LayoutControlGroup11.GroupStyle = DevExpress.Utils.GroupStyle.Card
        LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem54})
        LayoutControlGroup11.Location = New System.Drawing.Point(239, 0)
        LayoutControlGroup11.Name = "LayoutControlGroup11"
        LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        LayoutControlGroup11.Size = New System.Drawing.Size(786, 162)
        LayoutControlGroup11.Text = "KDV Detayları"
        '
        'LayoutControlItem54
        '
        LayoutControlItem54.Control = GridControl4
        LayoutControlItem54.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem54.Name = "LayoutControlItem54"
        LayoutControlItem54.Size = New System.Drawing.Size(772, 131)
        LayoutControlItem54.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem54.TextVisible = False
        '
        'LayoutControlGroup12
        '
        LayoutControlGroup12.GroupStyle = DevExpress.Utils.GroupStyle.Card
        LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem55, LayoutControlItem56, LayoutControlItem57, LayoutControlItem58})
        LayoutControlGroup12.Location = New System.Drawing.Point(1025, 0)
        LayoutControlGroup12.Name = "LayoutControlGroup12"
        LayoutControlGroup12.Size = New System.Drawing.Size(252, 162)
        LayoutControlGroup12.Text = "Tevkifat Detay"
        '
        'LayoutControlItem55
        '
        LayoutControlItem55.Control = txtIrsFisTevfikatFlag
        LayoutControlItem55.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem55.Name = "LayoutControlItem55"
        LayoutControlItem55.Size = New System.Drawing.Size(244, 34)
        LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem55.TextVisible = False
        '
        'LayoutControlItem56
        '
        LayoutControlItem56.Control = txtIrsFisTevNo
        LayoutControlItem56.Location = New System.Drawing.Point(0, 34)
        LayoutControlItem56.Name = "LayoutControlItem56"
        LayoutControlItem56.Size = New System.Drawing.Size(244, 34)
        LayoutControlItem56.Text = "Tevkifat No"
        LayoutControlItem56.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem57
        '
        LayoutControlItem57.Control = txtIrsFisTevOran
        LayoutControlItem57.Location = New System.Drawing.Point(0, 68)
        LayoutControlItem57.Name = "LayoutControlItem57"
        LayoutControlItem57.Size = New System.Drawing.Size(244, 34)
        LayoutControlItem57.Text = "Tevkifat (%)"
        LayoutControlItem57.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlItem58
        '
        LayoutControlItem58.Control = txtIrsFisTevTutar
        LayoutControlItem58.Location = New System.Drawing.Point(0, 102)
        LayoutControlItem58.Name = "LayoutControlItem58"
        LayoutControlItem58.Size = New System.Drawing.Size(244, 35)
        LayoutControlItem58.Text = "Tevkifat Tutarı"
        LayoutControlItem58.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlGroup13
        '
        LayoutControlGroup13.GroupStyle = DevExpress.Utils.GroupStyle.Card
        LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem60, LayoutControlItem59, LayoutControlItem61})
        LayoutControlGroup13.Location = New System.Drawing.Point(1277, 0)
        LayoutControlGroup13.Name = "LayoutControlGroup13"
        LayoutControlGroup13.Size = New System.Drawing.Size(256, 162)
        LayoutControlGroup13.Text = "ÖTV Detay"
        '
        'LayoutControlItem60
        '
        LayoutControlItem60.Control = txtIrsFisOtvKdvBlokaj
        LayoutControlItem60.Location = New System.Drawing.Point(0, 34)
        LayoutControlItem60.Name = "LayoutControlItem60"
        LayoutControlItem60.Size = New System.Drawing.Size(248, 34)
        LayoutControlItem60.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem60.TextVisible = False
        '
        'LayoutControlItem59
        '
        LayoutControlItem59.Control = txtIrsFisOtvFlag
        LayoutControlItem59.Location = New System.Drawing.Point(0, 0)
        LayoutControlItem59.Name = "LayoutControlItem59"
        LayoutControlItem59.Size = New System.Drawing.Size(248, 34)
        LayoutControlItem59.TextSize = New System.Drawing.Size(0, 0)
        LayoutControlItem59.TextVisible = False
        '
        'LayoutControlItem61
        '
        LayoutControlItem61.Control = txtIrsFisTopOtv
        LayoutControlItem61.Location = New System.Drawing.Point(0, 68)
        LayoutControlItem61.Name = "LayoutControlItem61"
        LayoutControlItem61.Size = New System.Drawing.Size(248, 69)
        LayoutControlItem61.Text = "ÖTV Toplamı"
        LayoutControlItem61.TextSize = New System.Drawing.Size(77, 13)
        '
        'LayoutControlGroup8
        '
        LayoutControlGroup8.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        LayoutControlGroup8.GroupBordersVisible = False
        LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem31, LayoutControlItem32, LayoutControlItem33, LayoutControlItem34, LayoutControlItem35, LayoutControlItem36, LayoutControlItem37, LayoutControlItem38, LayoutControlItem39, LayoutControlItem40, LayoutControlItem41, LayoutControlItem42, LayoutControlItem43, LayoutControlItem44, EmptySpaceItem4, LayoutControlItem45, LayoutControlItem46, LayoutControlItem47, LayoutControlItem48, LayoutControlItem49, EmptySpaceItem5})
        LayoutControlGroup8.Location = New System.Drawing.Point(0, 0)
        LayoutControlGroup8.Name = "Root"
        LayoutControlGroup8.Size = New System.Drawing.Size(1513, 150)
    End Sub

End Class
