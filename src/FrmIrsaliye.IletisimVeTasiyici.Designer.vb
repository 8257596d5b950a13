Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIrsaliye))
        Dim EditorButtonImageOptions373 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject749 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject750 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject751 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject752 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions374 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject753 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject754 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject755 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject756 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions375 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject757 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject758 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject759 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject760 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions376 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject761 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject762 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject763 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject764 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions377 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject765 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject766 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject767 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject768 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions378 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject769 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject770 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject771 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject772 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions379 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject773 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject774 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject775 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject776 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        LabelControl104.Location = New System.Drawing.Point(11, 45)
        LabelControl104.Name = "LabelControl104"
        LabelControl104.Size = New System.Drawing.Size(49, 13)
        LabelControl104.TabIndex = 13
        LabelControl104.Text = "Parti Kodu"
        LabelControl103.Location = New System.Drawing.Point(11, 20)
        LabelControl103.Name = "LabelControl103"
        LabelControl103.Size = New System.Drawing.Size(61, 13)
        LabelControl103.TabIndex = 12
        LabelControl103.Text = "Ödeme Kodu"
        txtIrsFisMasMer.EnterMoveNextControl = True
        txtIrsFisMasMer.Location = New System.Drawing.Point(96, 67)
        txtIrsFisMasMer.Name = "txtIrsFisMasMer"
        txtIrsFisMasMer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", 22, True, True, False, EditorButtonImageOptions373, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject749, SerializableAppearanceObject750, SerializableAppearanceObject751, SerializableAppearanceObject752, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtIrsFisMasMer.Size = New System.Drawing.Size(207, 22)
        txtIrsFisMasMer.TabIndex = 2
        txtIrsFisPartiKod.EnterMoveNextControl = True
        txtIrsFisPartiKod.Location = New System.Drawing.Point(96, 42)
        txtIrsFisPartiKod.Name = "txtIrsFisPartiKod"
        txtIrsFisPartiKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", 22, True, True, False, EditorButtonImageOptions374, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject753, SerializableAppearanceObject754, SerializableAppearanceObject755, SerializableAppearanceObject756, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtIrsFisPartiKod.Size = New System.Drawing.Size(207, 22)
        txtIrsFisPartiKod.TabIndex = 1
        txIrsFisOdemeKod.EnterMoveNextControl = True
        txIrsFisOdemeKod.Location = New System.Drawing.Point(96, 17)
        txIrsFisOdemeKod.Name = "txIrsFisOdemeKod"
        txIrsFisOdemeKod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", 22, True, True, False, EditorButtonImageOptions375, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject757, SerializableAppearanceObject758, SerializableAppearanceObject759, SerializableAppearanceObject760, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txIrsFisOdemeKod.Size = New System.Drawing.Size(207, 22)
        txIrsFisOdemeKod.TabIndex = 0
        tabIletisim.Controls.Add(Me.GroupControl5)
        tabIletisim.Controls.Add(Me.grpFatAdr)
        tabIletisim.Controls.Add(Me.grpSevkAdr)
        tabIletisim.ImageOptions.Image = CType(resources.GetObject("tabIletisim.ImageOptions.Image"), System.Drawing.Image)
        tabIletisim.Name = "tabIletisim"
        tabIletisim.Size = New System.Drawing.Size(1648, 200)
        tabIletisim.Text = "&İletişim Bilgileri"
        GroupControl5.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl5.CaptionImageOptions.Image"), System.Drawing.Image)
        GroupControl5.CaptionLocation = DevExpress.Utils.Locations.Left
        GroupControl5.Controls.Add(Me.txtAdrTasTarih)
        GroupControl5.Controls.Add(Me.LabelControl56)
        GroupControl5.Controls.Add(Me.txtAdrTasTakipNo)
        GroupControl5.Controls.Add(Me.LabelControl54)
        GroupControl5.Controls.Add(Me.txtAdrTasVerHNo)
        GroupControl5.Controls.Add(Me.LabelControl34)
        GroupControl5.Controls.Add(Me.txtAdrTasYetkili)
        GroupControl5.Controls.Add(Me.LabelControl33)
        GroupControl5.Controls.Add(Me.txtAdrTasKod)
        GroupControl5.Controls.Add(Me.LabelControl32)
        GroupControl5.GroupStyle = DevExpress.Utils.GroupStyle.Card
        GroupControl5.Location = New System.Drawing.Point(1235, 3)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New System.Drawing.Size(394, 190)
        GroupControl5.TabIndex = 2
        GroupControl5.Text = "Taşıyıcı Bilgileri"
        txtAdrTasTarih.EditValue = Nothing
        txtAdrTasTarih.EnterMoveNextControl = True
        txtAdrTasTarih.Location = New System.Drawing.Point(265, 57)
        txtAdrTasTarih.MaximumSize = New System.Drawing.Size(147, 20)
        txtAdrTasTarih.MenuManager = Me.BarManager1
        txtAdrTasTarih.MinimumSize = New System.Drawing.Size(0, 20)
        txtAdrTasTarih.Name = "txtAdrTasTarih"
        txtAdrTasTarih.Properties.AutoHeight = False
        txtAdrTasTarih.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        txtAdrTasTarih.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        txtAdrTasTarih.Properties.DisplayFormat.FormatString = ""
        txtAdrTasTarih.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtAdrTasTarih.Properties.EditFormat.FormatString = ""
        txtAdrTasTarih.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtAdrTasTarih.Properties.Mask.UseMaskAsDisplayFormat = True
        txtAdrTasTarih.Properties.MaskSettings.Set("mask", "d")
        txtAdrTasTarih.Properties.MaxLength = 10
        txtAdrTasTarih.Size = New System.Drawing.Size(120, 20)
        txtAdrTasTarih.TabIndex = 3
        LabelControl56.Location = New System.Drawing.Point(235, 60)
        LabelControl56.Name = "LabelControl56"
        LabelControl56.Size = New System.Drawing.Size(24, 13)
        LabelControl56.TabIndex = 2000000046
        LabelControl56.Text = "Tarih"
        txtAdrTasTakipNo.EnterMoveNextControl = True
        txtAdrTasTakipNo.Location = New System.Drawing.Point(94, 83)
        txtAdrTasTakipNo.Name = "txtAdrTasTakipNo"
        txtAdrTasTakipNo.Properties.MaxLength = 80
        txtAdrTasTakipNo.Size = New System.Drawing.Size(291, 22)
        txtAdrTasTakipNo.TabIndex = 4
        LabelControl54.Location = New System.Drawing.Point(28, 86)
        LabelControl54.Name = "LabelControl54"
        LabelControl54.Size = New System.Drawing.Size(41, 13)
        LabelControl54.TabIndex = 2000000045
        LabelControl54.Text = "Takip No"
        txtAdrTasVerHNo.EnterMoveNextControl = True
        txtAdrTasVerHNo.Location = New System.Drawing.Point(94, 57)
        txtAdrTasVerHNo.Name = "txtAdrTasVerHNo"
        txtAdrTasVerHNo.Properties.MaxLength = 80
        txtAdrTasVerHNo.Size = New System.Drawing.Size(120, 22)
        txtAdrTasVerHNo.TabIndex = 2
        LabelControl34.Location = New System.Drawing.Point(28, 60)
        LabelControl34.Name = "LabelControl34"
        LabelControl34.Size = New System.Drawing.Size(44, 13)
        LabelControl34.TabIndex = 2000000043
        LabelControl34.Text = "Ver.H.No"
        txtAdrTasYetkili.EnterMoveNextControl = True
        txtAdrTasYetkili.Location = New System.Drawing.Point(94, 31)
        txtAdrTasYetkili.Name = "txtAdrTasYetkili"
        txtAdrTasYetkili.Properties.MaxLength = 80
        txtAdrTasYetkili.Size = New System.Drawing.Size(291, 22)
        txtAdrTasYetkili.TabIndex = 1
        LabelControl33.Location = New System.Drawing.Point(28, 34)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(27, 13)
        LabelControl33.TabIndex = 2000000041
        LabelControl33.Text = "Yetkili"
        txtAdrTasKod.EnterMoveNextControl = True
        txtAdrTasKod.Location = New System.Drawing.Point(94, 5)
        txtAdrTasKod.Name = "txtAdrTasKod"
        txtAdrTasKod.Properties.MaxLength = 80
        txtAdrTasKod.Size = New System.Drawing.Size(291, 22)
        txtAdrTasKod.TabIndex = 0
        LabelControl32.Location = New System.Drawing.Point(28, 8)
        LabelControl32.Name = "LabelControl32"
        LabelControl32.Size = New System.Drawing.Size(18, 13)
        LabelControl32.TabIndex = 2000000039
        LabelControl32.Text = "Kod"
        grpFatAdr.CaptionImageOptions.Image = CType(resources.GetObject("grpFatAdr.CaptionImageOptions.Image"), System.Drawing.Image)
        grpFatAdr.CaptionLocation = DevExpress.Utils.Locations.Left
        grpFatAdr.Controls.Add(Me.txtFatAdrTelNo)
        grpFatAdr.Controls.Add(Me.LabelControl17)
        grpFatAdr.Controls.Add(Me.txtFatAdrYetkili)
        grpFatAdr.Controls.Add(Me.txtFatAdresNo)
        grpFatAdr.Controls.Add(Me.txtFatAdrIl)
        grpFatAdr.Controls.Add(Me.txtFatAdr1)
        grpFatAdr.Controls.Add(Me.LabelControl19)
        grpFatAdr.Controls.Add(Me.LabelControl21)
        grpFatAdr.Controls.Add(Me.LabelControl23)
        grpFatAdr.Controls.Add(Me.txtFatAdr2)
        grpFatAdr.Controls.Add(Me.LabelControl26)
        grpFatAdr.Controls.Add(Me.txtFatAdr3)
        grpFatAdr.Controls.Add(Me.txtFatPostaKodu)
        grpFatAdr.Controls.Add(Me.LabelControl27)
        grpFatAdr.Controls.Add(Me.txtFatAdrIlce)
        grpFatAdr.Controls.Add(Me.LabelControl28)
        grpFatAdr.Controls.Add(Me.txtFatAdrUlke)
        grpFatAdr.Controls.Add(Me.LabelControl29)
        grpFatAdr.Controls.Add(Me.LabelControl30)
        grpFatAdr.Controls.Add(Me.LabelControl31)
        grpFatAdr.GroupStyle = DevExpress.Utils.GroupStyle.Card
        grpFatAdr.Location = New System.Drawing.Point(623, 3)
        grpFatAdr.Name = "grpFatAdr"
        grpFatAdr.Size = New System.Drawing.Size(606, 190)
        grpFatAdr.TabIndex = 1
        grpFatAdr.Text = "Fatura Adresi"
        txtFatAdrTelNo.EnterMoveNextControl = True
        txtFatAdrTelNo.Location = New System.Drawing.Point(382, 5)
        txtFatAdrTelNo.Name = "txtFatAdrTelNo"
        txtFatAdrTelNo.Size = New System.Drawing.Size(212, 22)
        txtFatAdrTelNo.TabIndex = 1
        LabelControl17.Location = New System.Drawing.Point(33, 34)
        LabelControl17.Name = "LabelControl17"
        LabelControl17.Size = New System.Drawing.Size(27, 13)
        LabelControl17.TabIndex = 2000000039
        LabelControl17.Text = "Yetkili"
        txtFatAdrYetkili.EnterMoveNextControl = True
        txtFatAdrYetkili.Location = New System.Drawing.Point(98, 31)
        txtFatAdrYetkili.Name = "txtFatAdrYetkili"
        txtFatAdrYetkili.Properties.MaxLength = 80
        txtFatAdrYetkili.Size = New System.Drawing.Size(496, 22)
        txtFatAdrYetkili.TabIndex = 2
        txtFatAdresNo.EnterMoveNextControl = True
        txtFatAdresNo.Location = New System.Drawing.Point(98, 5)
        txtFatAdresNo.Name = "txtFatAdresNo"
        txtFatAdresNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), New DevExpress.XtraEditors.Controls.EditorButton(CType(1, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions376, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject761, SerializableAppearanceObject762, SerializableAppearanceObject763, SerializableAppearanceObject764, "Önceki Adresleri ", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtFatAdresNo.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASITEMNO", "Name2", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASKOD", "Name1")})
        txtFatAdresNo.Properties.NullText = "Adres Seçiniz ..."
        txtFatAdresNo.Properties.ShowFooter = False
        txtFatAdresNo.Properties.ShowHeader = False
        txtFatAdresNo.Size = New System.Drawing.Size(212, 22)
        txtFatAdresNo.TabIndex = 0
        txtFatAdrIl.EnterMoveNextControl = True
        txtFatAdrIl.Location = New System.Drawing.Point(98, 160)
        txtFatAdrIl.Name = "txtFatAdrIl"
        txtFatAdrIl.Properties.MaxLength = 80
        txtFatAdrIl.Size = New System.Drawing.Size(212, 22)
        txtFatAdrIl.TabIndex = 8
        txtFatAdr1.EnterMoveNextControl = True
        txtFatAdr1.Location = New System.Drawing.Point(98, 57)
        txtFatAdr1.Name = "txtFatAdr1"
        txtFatAdr1.Properties.MaxLength = 80
        txtFatAdr1.Size = New System.Drawing.Size(496, 22)
        txtFatAdr1.TabIndex = 3
        LabelControl19.Location = New System.Drawing.Point(326, 8)
        LabelControl19.Name = "LabelControl19"
        LabelControl19.Size = New System.Drawing.Size(36, 13)
        LabelControl19.TabIndex = 2000000025
        LabelControl19.Text = "Telefon"
        LabelControl21.Location = New System.Drawing.Point(316, 137)
        LabelControl21.Name = "LabelControl21"
        LabelControl21.Size = New System.Drawing.Size(54, 13)
        LabelControl21.TabIndex = 2000000038
        LabelControl21.Text = "Posta Kodu"
        LabelControl23.Location = New System.Drawing.Point(33, 137)
        LabelControl23.Name = "LabelControl23"
        LabelControl23.Size = New System.Drawing.Size(20, 13)
        LabelControl23.TabIndex = 2000000036
        LabelControl23.Text = "Ülke"
        txtFatAdr2.EnterMoveNextControl = True
        txtFatAdr2.Location = New System.Drawing.Point(98, 83)
        txtFatAdr2.Name = "txtFatAdr2"
        txtFatAdr2.Properties.MaxLength = 80
        txtFatAdr2.Size = New System.Drawing.Size(496, 22)
        txtFatAdr2.TabIndex = 4
        LabelControl26.Location = New System.Drawing.Point(316, 163)
        LabelControl26.Name = "LabelControl26"
        LabelControl26.Size = New System.Drawing.Size(17, 13)
        LabelControl26.TabIndex = 2000000031
        LabelControl26.Text = "İlçe"
        txtFatAdr3.EnterMoveNextControl = True
        txtFatAdr3.Location = New System.Drawing.Point(98, 109)
        txtFatAdr3.Name = "txtFatAdr3"
        txtFatAdr3.Properties.MaxLength = 80
        txtFatAdr3.Size = New System.Drawing.Size(496, 22)
        txtFatAdr3.TabIndex = 5
        txtFatPostaKodu.EnterMoveNextControl = True
        txtFatPostaKodu.Location = New System.Drawing.Point(382, 134)
        txtFatPostaKodu.Name = "txtFatPostaKodu"
        txtFatPostaKodu.Properties.MaxLength = 80
        txtFatPostaKodu.Size = New System.Drawing.Size(212, 22)
        txtFatPostaKodu.TabIndex = 7
        LabelControl27.Location = New System.Drawing.Point(33, 163)
        LabelControl27.Name = "LabelControl27"
        LabelControl27.Size = New System.Drawing.Size(6, 13)
        LabelControl27.TabIndex = 2000000035
        LabelControl27.Text = "İl"
        txtFatAdrIlce.EnterMoveNextControl = True
        txtFatAdrIlce.Location = New System.Drawing.Point(382, 160)
        txtFatAdrIlce.Name = "txtFatAdrIlce"
        txtFatAdrIlce.Properties.MaxLength = 80
        txtFatAdrIlce.Size = New System.Drawing.Size(212, 22)
        txtFatAdrIlce.TabIndex = 9
        LabelControl28.Location = New System.Drawing.Point(33, 112)
        LabelControl28.Name = "LabelControl28"
        LabelControl28.Size = New System.Drawing.Size(37, 13)
        LabelControl28.TabIndex = 2000000037
        LabelControl28.Text = "Adres 3"
        txtFatAdrUlke.EnterMoveNextControl = True
        txtFatAdrUlke.Location = New System.Drawing.Point(98, 134)
        txtFatAdrUlke.Name = "txtFatAdrUlke"
        txtFatAdrUlke.Properties.MaxLength = 80
        txtFatAdrUlke.Size = New System.Drawing.Size(212, 22)
        txtFatAdrUlke.TabIndex = 6
        LabelControl29.Location = New System.Drawing.Point(33, 86)
        LabelControl29.Name = "LabelControl29"
        LabelControl29.Size = New System.Drawing.Size(37, 13)
        LabelControl29.TabIndex = 2000000040
        LabelControl29.Text = "Adres 2"
        LabelControl30.Location = New System.Drawing.Point(33, 60)
        LabelControl30.Name = "LabelControl30"
        LabelControl30.Size = New System.Drawing.Size(28, 13)
        LabelControl30.TabIndex = 2000000041
        LabelControl30.Text = "Adres"
        LabelControl31.Location = New System.Drawing.Point(33, 8)
        LabelControl31.Name = "LabelControl31"
        LabelControl31.Size = New System.Drawing.Size(60, 13)
        LabelControl31.TabIndex = 2000000042
        LabelControl31.Text = "Adres Seçimi"
        grpSevkAdr.CaptionImageOptions.Image = CType(resources.GetObject("grpSevkAdr.CaptionImageOptions.Image"), System.Drawing.Image)
        grpSevkAdr.CaptionLocation = DevExpress.Utils.Locations.Left
        grpSevkAdr.Controls.Add(Me.txtSevkAdrTelNo)
        grpSevkAdr.Controls.Add(Me.LabelControl22)
        grpSevkAdr.Controls.Add(Me.txtSevkYetkili)
        grpSevkAdr.Controls.Add(Me.txtSevkAdresNo)
        grpSevkAdr.Controls.Add(Me.txtSevkIl)
        grpSevkAdr.Controls.Add(Me.txtSevkAdres)
        grpSevkAdr.Controls.Add(Me.LabelControl20)
        grpSevkAdr.Controls.Add(Me.LabelControl18)
        grpSevkAdr.Controls.Add(Me.LabelControl7)
        grpSevkAdr.Controls.Add(Me.txtSevkAdres2)
        grpSevkAdr.Controls.Add(Me.LabelControl8)
        grpSevkAdr.Controls.Add(Me.txtSevkAdres3)
        grpSevkAdr.Controls.Add(Me.LabelControl13)
        grpSevkAdr.Controls.Add(Me.txtSevkIlce)
        grpSevkAdr.Controls.Add(Me.LabelControl9)
        grpSevkAdr.Controls.Add(Me.txtSevkPostaKodu)
        grpSevkAdr.Controls.Add(Me.txtSevkUlke)
        grpSevkAdr.Controls.Add(Me.LabelControl10)
        grpSevkAdr.Controls.Add(Me.LabelControl24)
        grpSevkAdr.Controls.Add(Me.LabelControl16)
        grpSevkAdr.GroupStyle = DevExpress.Utils.GroupStyle.Card
        grpSevkAdr.Location = New System.Drawing.Point(11, 3)
        grpSevkAdr.Name = "grpSevkAdr"
        grpSevkAdr.Size = New System.Drawing.Size(606, 190)
        grpSevkAdr.TabIndex = 0
        grpSevkAdr.Text = "Sevk Adresi"
        txtSevkAdrTelNo.EnterMoveNextControl = True
        txtSevkAdrTelNo.Location = New System.Drawing.Point(382, 5)
        txtSevkAdrTelNo.Name = "txtSevkAdrTelNo"
        txtSevkAdrTelNo.Size = New System.Drawing.Size(212, 22)
        txtSevkAdrTelNo.TabIndex = 1
        LabelControl22.Location = New System.Drawing.Point(32, 34)
        LabelControl22.Name = "LabelControl22"
        LabelControl22.Size = New System.Drawing.Size(27, 13)
        LabelControl22.TabIndex = 2000000022
        LabelControl22.Text = "Yetkili"
        txtSevkYetkili.EnterMoveNextControl = True
        txtSevkYetkili.Location = New System.Drawing.Point(98, 31)
        txtSevkYetkili.Name = "txtSevkYetkili"
        txtSevkYetkili.Properties.MaxLength = 80
        txtSevkYetkili.Size = New System.Drawing.Size(496, 22)
        txtSevkYetkili.TabIndex = 2
        txtSevkAdresNo.EnterMoveNextControl = True
        txtSevkAdresNo.Location = New System.Drawing.Point(98, 5)
        txtSevkAdresNo.Name = "txtSevkAdresNo"
        txtSevkAdresNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown), New DevExpress.XtraEditors.Controls.EditorButton(CType(1, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions377, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject765, SerializableAppearanceObject766, SerializableAppearanceObject767, SerializableAppearanceObject768, "Önceki Adresleri ", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtSevkAdresNo.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASITEMNO", "Name2", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("BASKOD", "Name1")})
        txtSevkAdresNo.Properties.NullText = "Adres Seçiniz ..."
        txtSevkAdresNo.Properties.ShowFooter = False
        txtSevkAdresNo.Properties.ShowHeader = False
        txtSevkAdresNo.Size = New System.Drawing.Size(212, 22)
        txtSevkAdresNo.TabIndex = 0
        txtSevkIl.EnterMoveNextControl = True
        txtSevkIl.Location = New System.Drawing.Point(98, 160)
        txtSevkIl.Name = "txtSevkIl"
        txtSevkIl.Properties.MaxLength = 80
        txtSevkIl.Size = New System.Drawing.Size(212, 22)
        txtSevkIl.TabIndex = 8
        txtSevkAdres.EnterMoveNextControl = True
        txtSevkAdres.Location = New System.Drawing.Point(98, 57)
        txtSevkAdres.Name = "txtSevkAdres"
        txtSevkAdres.Properties.MaxLength = 80
        txtSevkAdres.Size = New System.Drawing.Size(496, 22)
        txtSevkAdres.TabIndex = 3
        LabelControl20.Location = New System.Drawing.Point(316, 8)
        LabelControl20.Name = "LabelControl20"
        LabelControl20.Size = New System.Drawing.Size(36, 13)
        LabelControl20.TabIndex = 1
        LabelControl20.Text = "Telefon"
        LabelControl18.Location = New System.Drawing.Point(316, 137)
        LabelControl18.Name = "LabelControl18"
        LabelControl18.Size = New System.Drawing.Size(54, 13)
        LabelControl18.TabIndex = 2000000022
        LabelControl18.Text = "Posta Kodu"
        LabelControl7.Location = New System.Drawing.Point(32, 137)
        LabelControl7.Name = "LabelControl7"
        LabelControl7.Size = New System.Drawing.Size(20, 13)
        LabelControl7.TabIndex = 2000000022
        LabelControl7.Text = "Ülke"
        txtSevkAdres2.EnterMoveNextControl = True
        txtSevkAdres2.Location = New System.Drawing.Point(98, 83)
        txtSevkAdres2.Name = "txtSevkAdres2"
        txtSevkAdres2.Properties.MaxLength = 80
        txtSevkAdres2.Size = New System.Drawing.Size(496, 22)
        txtSevkAdres2.TabIndex = 4
        LabelControl8.Location = New System.Drawing.Point(316, 163)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New System.Drawing.Size(17, 13)
        LabelControl8.TabIndex = 6
        LabelControl8.Text = "İlçe"
        txtSevkAdres3.EnterMoveNextControl = True
        txtSevkAdres3.Location = New System.Drawing.Point(98, 109)
        txtSevkAdres3.Name = "txtSevkAdres3"
        txtSevkAdres3.Properties.MaxLength = 80
        txtSevkAdres3.Size = New System.Drawing.Size(496, 22)
        txtSevkAdres3.TabIndex = 5
        LabelControl13.Location = New System.Drawing.Point(32, 163)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New System.Drawing.Size(6, 13)
        LabelControl13.TabIndex = 2000000022
        LabelControl13.Text = "İl"
        txtSevkIlce.EnterMoveNextControl = True
        txtSevkIlce.Location = New System.Drawing.Point(382, 160)
        txtSevkIlce.Name = "txtSevkIlce"
        txtSevkIlce.Properties.MaxLength = 80
        txtSevkIlce.Size = New System.Drawing.Size(212, 22)
        txtSevkIlce.TabIndex = 9
        LabelControl9.Location = New System.Drawing.Point(32, 112)
        LabelControl9.Name = "LabelControl9"
        LabelControl9.Size = New System.Drawing.Size(37, 13)
        LabelControl9.TabIndex = 2000000022
        LabelControl9.Text = "Adres 3"
        txtSevkPostaKodu.EnterMoveNextControl = True
        txtSevkPostaKodu.Location = New System.Drawing.Point(382, 134)
        txtSevkPostaKodu.Name = "txtSevkPostaKodu"
        txtSevkPostaKodu.Properties.MaxLength = 80
        txtSevkPostaKodu.Size = New System.Drawing.Size(212, 22)
        txtSevkPostaKodu.TabIndex = 7
        txtSevkUlke.EnterMoveNextControl = True
        txtSevkUlke.Location = New System.Drawing.Point(98, 134)
        txtSevkUlke.Name = "txtSevkUlke"
        txtSevkUlke.Properties.MaxLength = 80
        txtSevkUlke.Size = New System.Drawing.Size(212, 22)
        txtSevkUlke.TabIndex = 6
        LabelControl10.Location = New System.Drawing.Point(32, 86)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New System.Drawing.Size(37, 13)
        LabelControl10.TabIndex = 2000000022
        LabelControl10.Text = "Adres 2"
        LabelControl24.Location = New System.Drawing.Point(32, 60)
        LabelControl24.Name = "LabelControl24"
        LabelControl24.Size = New System.Drawing.Size(28, 13)
        LabelControl24.TabIndex = 2000000022
        LabelControl24.Text = "Adres"
        LabelControl16.Location = New System.Drawing.Point(32, 8)
        LabelControl16.Name = "LabelControl16"
        LabelControl16.Size = New System.Drawing.Size(60, 13)
        LabelControl16.TabIndex = 2000000022
        LabelControl16.Text = "Adres Seçimi"
        tabTasiyici.Controls.Add(Me.GroupControl11)
        tabTasiyici.Controls.Add(Me.GroupControl19)
        tabTasiyici.Controls.Add(Me.GroupControl20)
        tabTasiyici.ImageOptions.Image = My.Resources.Resources.transit_16x16
        tabTasiyici.Name = "tabTasiyici"
        tabTasiyici.Size = New System.Drawing.Size(1648, 200)
        tabTasiyici.Text = "&Taşıyıcı Bilgileri"
        GroupControl11.CaptionImageOptions.Image = My.Resources.Resources.driving_16x16
        GroupControl11.Controls.Add(Me.LabelControl46)
        GroupControl11.Controls.Add(Me.txtAracPlaka)
        GroupControl11.Location = New System.Drawing.Point(673, 9)
        GroupControl11.Name = "GroupControl11"
        GroupControl11.Size = New System.Drawing.Size(325, 75)
        GroupControl11.TabIndex = 2
        GroupControl11.Text = "Araç Bilgisi"
        LabelControl46.Location = New System.Drawing.Point(5, 35)
        LabelControl46.Name = "LabelControl46"
        LabelControl46.Size = New System.Drawing.Size(50, 13)
        LabelControl46.TabIndex = 0
        LabelControl46.Text = "Araç Plaka"
        txtAracPlaka.EnterMoveNextControl = True
        txtAracPlaka.Location = New System.Drawing.Point(78, 32)
        txtAracPlaka.Name = "txtAracPlaka"
        txtAracPlaka.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions378, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject769, SerializableAppearanceObject770, SerializableAppearanceObject771, SerializableAppearanceObject772, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtAracPlaka.Properties.MaxLength = 80
        txtAracPlaka.Size = New System.Drawing.Size(242, 22)
        txtAracPlaka.TabIndex = 0
        GroupControl19.CaptionImageOptions.Image = My.Resources.Resources.user_16x16
        GroupControl19.Controls.Add(Me.txtSurucuSoyadı)
        GroupControl19.Controls.Add(Me.txtSurucuTcNo)
        GroupControl19.Controls.Add(Me.txtSurucuAdi)
        GroupControl19.Controls.Add(Me.txtSurucuKodu)
        GroupControl19.Controls.Add(Me.LabelControl51)
        GroupControl19.Controls.Add(Me.LabelControl55)
        GroupControl19.Controls.Add(Me.LabelControl66)
        GroupControl19.Controls.Add(Me.LabelControl67)
        GroupControl19.Location = New System.Drawing.Point(342, 9)
        GroupControl19.Name = "GroupControl19"
        GroupControl19.Size = New System.Drawing.Size(325, 166)
        GroupControl19.TabIndex = 1
        GroupControl19.Text = "Sürücü Bilgileri"
        txtSurucuSoyadı.EnterMoveNextControl = True
        txtSurucuSoyadı.Location = New System.Drawing.Point(120, 85)
        txtSurucuSoyadı.Name = "txtSurucuSoyadı"
        txtSurucuSoyadı.Properties.MaxLength = 80
        txtSurucuSoyadı.Size = New System.Drawing.Size(200, 22)
        txtSurucuSoyadı.TabIndex = 2
        txtSurucuTcNo.EnterMoveNextControl = True
        txtSurucuTcNo.Location = New System.Drawing.Point(120, 111)
        txtSurucuTcNo.Name = "txtSurucuTcNo"
        txtSurucuTcNo.Properties.MaxLength = 80
        txtSurucuTcNo.Size = New System.Drawing.Size(200, 22)
        txtSurucuTcNo.TabIndex = 3
        txtSurucuAdi.EnterMoveNextControl = True
        txtSurucuAdi.Location = New System.Drawing.Point(120, 59)
        txtSurucuAdi.Name = "txtSurucuAdi"
        txtSurucuAdi.Properties.MaxLength = 80
        txtSurucuAdi.Size = New System.Drawing.Size(200, 22)
        txtSurucuAdi.TabIndex = 1
        txtSurucuKodu.EnterMoveNextControl = True
        txtSurucuKodu.Location = New System.Drawing.Point(120, 32)
        txtSurucuKodu.Name = "txtSurucuKodu"
        txtSurucuKodu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(9, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, EditorButtonImageOptions379, New DevExpress.Utils.KeyShortcut(CType((((System.Windows.Forms.Keys.LButton Or System.Windows.Forms.Keys.MButton) Or System.Windows.Forms.Keys.Back) Or System.Windows.Forms.Keys.Alt), System.Windows.Forms.Keys)), SerializableAppearanceObject773, SerializableAppearanceObject774, SerializableAppearanceObject775, SerializableAppearanceObject776, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        txtSurucuKodu.Properties.MaxLength = 80
        txtSurucuKodu.Size = New System.Drawing.Size(200, 22)
        txtSurucuKodu.TabIndex = 0
        LabelControl51.Location = New System.Drawing.Point(5, 114)
        LabelControl51.Name = "LabelControl51"
        LabelControl51.Size = New System.Drawing.Size(101, 13)
        LabelControl51.TabIndex = 0
        LabelControl51.Text = "Sürücü T.C. Kimlik No"
        LabelControl55.Location = New System.Drawing.Point(5, 88)
        LabelControl55.Name = "LabelControl55"
        LabelControl55.Size = New System.Drawing.Size(68, 13)
        LabelControl55.TabIndex = 0
        LabelControl55.Text = "Sürücü Soyadı"
        LabelControl66.Location = New System.Drawing.Point(5, 62)
        LabelControl66.Name = "LabelControl66"
        LabelControl66.Size = New System.Drawing.Size(51, 13)
        LabelControl66.TabIndex = 0
        LabelControl66.Text = "Sürücü Adı"
        LabelControl67.Location = New System.Drawing.Point(5, 35)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New System.Drawing.Size(60, 13)
        LabelControl67.TabIndex = 0
        LabelControl67.Text = "Sürücü Kodu"
        GroupControl20.CaptionImageOptions.Image = My.Resources.Resources.transit_16x16
        GroupControl20.Controls.Add(Me.txtTeslimEden)
        GroupControl20.Controls.Add(Me.LabelControl68)
        GroupControl20.Controls.Add(Me.txtVergiKimlikNo)
        GroupControl20.Controls.Add(Me.txtTasiyiciUnvan)
        GroupControl20.Controls.Add(Me.txtTasiyiciKod)
        GroupControl20.Controls.Add(Me.LabelControl132)
        GroupControl20.Controls.Add(Me.LabelControl133)
        GroupControl20.Controls.Add(Me.LabelControl134)
        GroupControl20.Controls.Add(Me.LabelControl135)
        GroupControl20.Controls.Add(Me.txtVergiKimlikTipi)
        GroupControl20.Location = New System.Drawing.Point(11, 9)
        GroupControl20.Name = "GroupControl20"
        GroupControl20.Size = New System.Drawing.Size(325, 166)
        GroupControl20.TabIndex = 0
        GroupControl20.Text = "Taşıyıcı Bilgileri"
        txtTeslimEden.EnterMoveNextControl = True
        txtTeslimEden.Location = New System.Drawing.Point(120, 137)
        txtTeslimEden.Name = "txtTeslimEden"
        txtTeslimEden.Properties.MaxLength = 80
        txtTeslimEden.Size = New System.Drawing.Size(200, 22)
        txtTeslimEden.TabIndex = 4
        LabelControl68.Location = New System.Drawing.Point(5, 140)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(56, 13)
        LabelControl68.TabIndex = 4
        LabelControl68.Text = "Teslim Eden"
        txtVergiKimlikNo.EnterMoveNextControl = True
        txtVergiKimlikNo.Location = New System.Drawing.Point(120, 111)
        txtVergiKimlikNo.Name = "txtVergiKimlikNo"
        txtVergiKimlikNo.Properties.MaxLength = 80
        txtVergiKimlikNo.Size = New System.Drawing.Size(200, 22)
        txtVergiKimlikNo.TabIndex = 3
        txtTasiyiciUnvan.EnterMoveNextControl = True
        txtTasiyiciUnvan.Location = New System.Drawing.Point(120, 59)
        txtTasiyiciUnvan.Name = "txtTasiyiciUnvan"
        txtTasiyiciUnvan.Properties.MaxLength = 80
        txtTasiyiciUnvan.Size = New System.Drawing.Size(200, 22)
        txtTasiyiciUnvan.TabIndex = 1
        txtTasiyiciKod.EnterMoveNextControl = True
        txtTasiyiciKod.Location = New System.Drawing.Point(120, 32)
        txtTasiyiciKod.Name = "txtTasiyiciKod"
    End Sub
End Class
