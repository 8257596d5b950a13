Partial Class FrmIrsaliye

    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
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
        CType(Me.txtIrsFisOnayTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisOnayTar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisOnayKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisKontKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisHazKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabIndirimler.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtIskontoTutar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIskontoYuzde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBaglatiBilgileri.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.txtIrsFisFatFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisTrnTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisIsyKod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisTrnRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisSevNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisTrnTar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISEVRAKTIPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISFATTIPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISSTKTIPI.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISSTKFISFLAG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISKAYONC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisIadeFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisGcFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisStkRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIrsFisKaynak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.chkirsfis2faturalasti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtirsfis2carrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISSTKREFNO2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtirsfis2muhrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISREFNO2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl3.SuspendLayout()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewIrsaliyeKalem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stkkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stkcinsi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secbirim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.depokod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ozdes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.benzer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secfiyat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dovizkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.doviztur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ozelkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kdv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.parti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.masmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.serino1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.serino2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.renkbeden1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.renkbeden2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.renkbeden3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.renkbeden4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.renkbeden5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.saticikod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.odemekod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.muhasebekod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.otvvergikod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dovizkuru, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seckodtip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.XtraTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl.SuspendLayout()
        Me.tabCari.SuspendLayout()
        Me.tabUrun.SuspendLayout()
        Me.tabNot.SuspendLayout()
        CType(Me.txtNot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl16.SuspendLayout()
        CType(Me.IRSFISGENTOPLAM2DOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISKDVTUTARI2DOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISMALTOP2DOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISGENMASTOP2DOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISINDTOPDOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        CType(Me.IRSFISGENTOPLAM2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISKDVTUTARI2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISMALTOP2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISGENMASTOP2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IRSFISINDTOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl18.SuspendLayout()
        CType(Me.txtIrsFisFatRefNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.DockManager = Me.DockManager1
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnIptal, Me.BarButtonItem3, Me.BarButtonItem4, Me.btnListe, Me.btnDetayBilgi, Me.btnKapat, Me.btnSatirEkle, Me.btnSatirSil, Me.btnOtoGenislik, Me.btnkayitbil, Me.btnilk, Me.btnson, Me.BarHeaderItem1, Me.btnYeniCariKarti, Me.btnKaydetYeni, Me.btnStokDetay, Me.btnSeciliCariKarti, Me.BarButtonItem12, Me.BarHeaderItem2, Me.btnYeniStokKarti, Me.btnYazdir, Me.btnYeni, Me.btnYukari, Me.btnAsagi, Me.btnKopyala, Me.btnYapistir, Me.btnDisardanAl, Me.btnDisaVer, Me.btnKolonSecimi, Me.BarHeaderItem3, Me.btnUrunBilgi, Me.BarButtonItem11, Me.BarHeaderItem4, Me.btnOnceki, Me.btnSonraki, Me.btnCariEkstre, Me.btnSonIrsaliye, Me.btnIlkIrsaliye, Me.btnFaturalastir, Me.BarFaturaText})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 50
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(518, 118)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydetYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnIptal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYazdir, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListe, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDetayBilgi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIlkIrsaliye, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOnceki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSonraki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSonIrsaliye), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.RotateWhenVertical = False
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F2))
        Me.btnKaydet.Name = "btnKaydet"
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 24
        Me.btnKaydetYeni.ImageOptions.Image = My.Resources.Resources.saveandnew_16x16
        Me.btnKaydetYeni.ImageOptions.LargeImage = My.Resources.Resources.saveandnew_32x32
        Me.btnKaydetYeni.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys))
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 31
        Me.btnYeni.ImageOptions.Image = CType(resources.GetObject("btnYeni.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnYeni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeni.Name = "btnYeni"
        '
        'btnIptal
        '
        Me.btnIptal.Caption = "İptal"
        Me.btnIptal.Id = 1
        Me.btnIptal.ImageOptions.Image = CType(resources.GetObject("btnIptal.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIptal.ImageOptions.LargeImage = CType(resources.GetObject("btnIptal.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIptal.Name = "btnIptal"
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 30
        Me.btnYazdir.ImageOptions.Image = CType(resources.GetObject("btnYazdir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYazdir.ImageOptions.LargeImage = CType(resources.GetObject("btnYazdir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYazdir.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F4))
        Me.btnYazdir.Name = "btnYazdir"
        '
        'btnListe
        '
        Me.btnListe.Caption = "Liste"
        Me.btnListe.Id = 5
        Me.btnListe.ImageOptions.Image = CType(resources.GetObject("btnListe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnListe.ImageOptions.LargeImage = CType(resources.GetObject("btnListe.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnListe.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F7))
        Me.btnListe.Name = "btnListe"
        '
        'btnDetayBilgi
        '
        Me.btnDetayBilgi.Caption = "Detay Bilgi"
        Me.btnDetayBilgi.Id = 6
        Me.btnDetayBilgi.ImageOptions.Image = CType(resources.GetObject("btnDetayBilgi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDetayBilgi.ImageOptions.LargeImage = CType(resources.GetObject("btnDetayBilgi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDetayBilgi.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCariKarti), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliCariKarti), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCariEkstre), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniStokKarti), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUrunBilgi), New DevExpress.XtraBars.LinkPersistInfo(Me.BarFaturaText), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFaturalastir), New DevExpress.XtraBars.LinkPersistInfo(Me.BarHeaderItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.btnkayitbil)})
        Me.btnDetayBilgi.Name = "btnDetayBilgi"
        '
        'BarHeaderItem1
        '
        Me.BarHeaderItem1.Caption = "Müşteri Yönetimi"
        Me.BarHeaderItem1.Id = 21
        Me.BarHeaderItem1.Name = "BarHeaderItem1"
        '
        'btnYeniCariKarti
        '
        Me.btnYeniCariKarti.Caption = "Yeni Müşteri Kartı"
        Me.btnYeniCariKarti.Id = 22
        Me.btnYeniCariKarti.ImageOptions.Image = CType(resources.GetObject("btnYeniCariKarti.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniCariKarti.Name = "btnYeniCariKarti"
        '
        'btnSeciliCariKarti
        '
        Me.btnSeciliCariKarti.Caption = "Müşteri Bilgileri"
        Me.btnSeciliCariKarti.Id = 26
        Me.btnSeciliCariKarti.ImageOptions.Image = My.Resources.Resources.findcustomers_16x16
        Me.btnSeciliCariKarti.ImageOptions.LargeImage = My.Resources.Resources.findcustomers_32x32
        Me.btnSeciliCariKarti.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys))
        Me.btnSeciliCariKarti.Name = "btnSeciliCariKarti"
        '
        'btnCariEkstre
        '
        Me.btnCariEkstre.Caption = "Müşteri Hesap Ekstresi"
        Me.btnCariEkstre.Id = 45
        Me.btnCariEkstre.ImageOptions.Image = CType(resources.GetObject("btnCariEkstre.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCariEkstre.ImageOptions.LargeImage = CType(resources.GetObject("btnCariEkstre.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnCariEkstre.Name = "btnCariEkstre"
        '
        'BarHeaderItem2
        '
        Me.BarHeaderItem2.Caption = "Ürün Yönetimi"
        Me.BarHeaderItem2.Id = 28
        Me.BarHeaderItem2.Name = "BarHeaderItem2"
        '
        'btnYeniStokKarti
        '
        Me.btnYeniStokKarti.Caption = "Yeni Ürün Kartı"
        Me.btnYeniStokKarti.Id = 29
        Me.btnYeniStokKarti.ImageOptions.Image = My.Resources.Resources.version_16x16
        Me.btnYeniStokKarti.ImageOptions.LargeImage = My.Resources.Resources.version_32x32
        Me.btnYeniStokKarti.Name = "btnYeniStokKarti"
        '
        'btnUrunBilgi
        '
        Me.btnUrunBilgi.Caption = "Ürün Bilgileri"
        Me.btnUrunBilgi.Id = 40
        Me.btnUrunBilgi.ImageOptions.Image = CType(resources.GetObject("btnUrunBilgi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUrunBilgi.Name = "btnUrunBilgi"
        '
        'BarFaturaText
        '
        Me.BarFaturaText.Caption = "Fatura"
        Me.BarFaturaText.Id = 49
        Me.BarFaturaText.Name = "BarFaturaText"
        '
        'btnFaturalastir
        '
        Me.btnFaturalastir.Caption = "Faturalaştır"
        Me.btnFaturalastir.Id = 48
        Me.btnFaturalastir.ImageOptions.Image = CType(resources.GetObject("btnFaturalastir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFaturalastir.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F5))
        Me.btnFaturalastir.Name = "btnFaturalastir"
        '
        'BarHeaderItem4
        '
        Me.BarHeaderItem4.Caption = "Kayıt Bilgisi"
        Me.BarHeaderItem4.Id = 42
        Me.BarHeaderItem4.Name = "BarHeaderItem4"
        '
        'btnkayitbil
        '
        Me.btnkayitbil.Caption = "Kayıt Bilgisi"
        Me.btnkayitbil.Id = 15
        Me.btnkayitbil.ImageOptions.Image = CType(resources.GetObject("btnkayitbil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnkayitbil.ImageOptions.LargeImage = CType(resources.GetObject("btnkayitbil.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnkayitbil.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F8))
        Me.btnkayitbil.Name = "btnkayitbil"
        '
        'btnIlkIrsaliye
        '
        Me.btnIlkIrsaliye.Caption = "İlk İrsaliye"
        Me.btnIlkIrsaliye.Id = 47
        Me.btnIlkIrsaliye.ImageOptions.Image = CType(resources.GetObject("btnIlkIrsaliye.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIlkIrsaliye.ImageOptions.LargeImage = CType(resources.GetObject("btnIlkIrsaliye.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIlkIrsaliye.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys))
        Me.btnIlkIrsaliye.Name = "btnIlkIrsaliye"
        '
        'btnOnceki
        '
        Me.btnOnceki.Caption = "Önceki"
        Me.btnOnceki.Id = 43
        Me.btnOnceki.ImageOptions.Image = CType(resources.GetObject("btnOnceki.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOnceki.ImageOptions.LargeImage = CType(resources.GetObject("btnOnceki.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnOnceki.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F11))
        Me.btnOnceki.Name = "btnOnceki"
        '
        'btnSonraki
        '
        Me.btnSonraki.Caption = "Sonraki"
        Me.btnSonraki.Id = 44
        Me.btnSonraki.ImageOptions.Image = CType(resources.GetObject("btnSonraki.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSonraki.ImageOptions.LargeImage = CType(resources.GetObject("btnSonraki.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSonraki.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.F12))
        Me.btnSonraki.Name = "btnSonraki"
        '
        'btnSonIrsaliye
        '
        Me.btnSonIrsaliye.Caption = "Son İrsaliye"
        Me.btnSonIrsaliye.Id = 46
        Me.btnSonIrsaliye.ImageOptions.Image = CType(resources.GetObject("btnSonIrsaliye.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSonIrsaliye.ImageOptions.LargeImage = CType(resources.GetObject("btnSonIrsaliye.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSonIrsaliye.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys))
        Me.btnSonIrsaliye.Name = "btnSonIrsaliye"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 9
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Escape))
        Me.btnKapat.Name = "btnKapat"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar2.FloatLocation = New System.Drawing.Point(134, 393)
        Me.Bar2.HideWhenMerging = DevExpress.Utils.DefaultBoolean.[True]
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSatirEkle, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSatirSil, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOtoGenislik, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYukari, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAsagi, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKopyala, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYapistir, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisardanAl, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDisaVer, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKolonSecimi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStokDetay)})
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar2.Text = "Custom 3"
        '
        'btnSatirEkle
        '
        Me.btnSatirEkle.Caption = "Satır Ekle"
        Me.btnSatirEkle.Id = 10
        Me.btnSatirEkle.ImageOptions.Image = CType(resources.GetObject("btnSatirEkle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirEkle.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirEkle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys))
        Me.btnSatirEkle.Name = "btnSatirEkle"
        '
        'btnSatirSil
        '
        Me.btnSatirSil.Caption = "Satır Sil"
        Me.btnSatirSil.Id = 11
        Me.btnSatirSil.ImageOptions.Image = CType(resources.GetObject("btnSatirSil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirSil.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirSil.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys))
        Me.btnSatirSil.Name = "btnSatirSil"
        '
        'btnOtoGenislik
        '
        Me.btnOtoGenislik.Caption = "Otomatik Genişlik"
        Me.btnOtoGenislik.Id = 12
        Me.btnOtoGenislik.ImageOptions.Image = CType(resources.GetObject("btnOtoGenislik.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOtoGenislik.ImageOptions.LargeImage = CType(resources.GetObject("btnOtoGenislik.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnOtoGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnOtoGenislik.Name = "btnOtoGenislik"
        '
        'btnYukari
        '
        Me.btnYukari.Caption = "Yukarı"
        Me.btnYukari.Id = 32
        Me.btnYukari.ImageOptions.Image = CType(resources.GetObject("btnYukari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYukari.ImageOptions.LargeImage = CType(resources.GetObject("btnYukari.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYukari.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys))
        Me.btnYukari.Name = "btnYukari"
        '
        'btnAsagi
        '
        Me.btnAsagi.Caption = "Aşağı"
        Me.btnAsagi.Id = 33
        Me.btnAsagi.ImageOptions.Image = CType(resources.GetObject("btnAsagi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAsagi.ImageOptions.LargeImage = CType(resources.GetObject("btnAsagi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnAsagi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.btnAsagi.Name = "btnAsagi"
        '
        'btnKopyala
        '
        Me.btnKopyala.Caption = "Kopyala"
        Me.btnKopyala.Id = 34
        Me.btnKopyala.ImageOptions.Image = CType(resources.GetObject("btnKopyala.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKopyala.ImageOptions.LargeImage = CType(resources.GetObject("btnKopyala.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKopyala.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Multiply), System.Windows.Forms.Keys))
        Me.btnKopyala.Name = "btnKopyala"
        '
        'btnYapistir
        '
        Me.btnYapistir.Caption = "Yapıştır"
        Me.btnYapistir.Id = 35
        Me.btnYapistir.ImageOptions.Image = CType(resources.GetObject("btnYapistir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYapistir.ImageOptions.LargeImage = CType(resources.GetObject("btnYapistir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYapistir.Name = "btnYapistir"
        '
        'btnDisardanAl
        '
        Me.btnDisardanAl.Caption = "Dışardan Al"
        Me.btnDisardanAl.Id = 36
        Me.btnDisardanAl.ImageOptions.Image = CType(resources.GetObject("btnDisardanAl.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisardanAl.ImageOptions.LargeImage = CType(resources.GetObject("btnDisardanAl.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisardanAl.Name = "btnDisardanAl"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 37
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnKolonSecimi
        '
        Me.btnKolonSecimi.Caption = "Kolon Seçimi"
        Me.btnKolonSecimi.Id = 38
        Me.btnKolonSecimi.ImageOptions.Image = CType(resources.GetObject("btnKolonSecimi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKolonSecimi.ImageOptions.LargeImage = CType(resources.GetObject("btnKolonSecimi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKolonSecimi.Name = "btnKolonSecimi"
        '
        'btnStokDetay
        '
        Me.btnStokDetay.Caption = "Ürün Hareket Detay"
        Me.btnStokDetay.Id = 25
        Me.btnStokDetay.ImageOptions.Image = CType(resources.GetObject("btnStokDetay.ImageOptions.Image"), System.Drawing.Image)
        Me.btnStokDetay.Name = "btnStokDetay"
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(1644, 26)
        Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1650, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 726)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1650, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 693)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1650, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 693)
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.MenuManager = Me.BarManager1
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl"})
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Görüntüle"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Yazdır"
        Me.BarButtonItem4.Id = 4
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'btnilk
        '
        Me.btnilk.Caption = "İlk"
        Me.btnilk.CaptionAlignment = DevExpress.XtraBars.BarItemCaptionAlignment.Right
        Me.btnilk.Id = 17
        Me.btnilk.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys))
        Me.btnilk.Name = "btnilk"
        '
        'btnson
        '
        Me.btnson.Caption = "Son"
        Me.btnson.CaptionAlignment = DevExpress.XtraBars.BarItemCaptionAlignment.Left
        Me.btnson.Id = 18
        Me.btnson.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys))
        Me.btnson.Name = "btnson"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Ürün Hareketleri"
        Me.BarButtonItem12.Id = 27
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarHeaderItem3
        '
        Me.BarHeaderItem3.Caption = "CRM"
        Me.BarHeaderItem3.Id = 39
        Me.BarHeaderItem3.Name = "BarHeaderItem3"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Yeni Aktivite"
        Me.BarButtonItem11.Id = 41
        Me.BarButtonItem11.ImageOptions.Image = CType(resources.GetObject("BarButtonItem11.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem11.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem11.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 33)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabFisBilgileri
        Me.XtraTabControl1.Size = New System.Drawing.Size(1650, 226)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFisBilgileri, Me.tabEkBilgiler, Me.tabIletisim, Me.tabTasiyici, Me.tabDovizBilgileri, Me.tabVergiler, Me.tabDetayBilgi, Me.tabToplamlar, Me.tabDuzenleme, Me.tabIndirimler, Me.tabBaglatiBilgileri})
        '
        'tabFisBilgileri
        '
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl25)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisAnaDepo)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl101)
        Me.tabFisBilgileri.Controls.Add(Me.GroupControl17)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisSatKod)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl102)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl64)
        Me.tabFisBilgileri.Controls.Add(Me.txtodemesekli)
        Me.tabFisBilgileri.Controls.Add(Me.txtteslimatsekli)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl14)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisFatTar)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisVadeTar)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisCarKod)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl123)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl122)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl121)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl118)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl119)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl120)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl116)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl115)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl114)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl111)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl110)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl109)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisTcKimlikNo)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisVerHesaNo)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisVerDaire)
        Me.tabFisBilgileri.Controls.Add(Me.txtsirket)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisFatKont)
        Me.tabFisBilgileri.Controls.Add(Me.PictureEdit1)
        Me.tabFisBilgileri.Controls.Add(Me.txtFatFisIptalFlag)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisKdvDahilFlag)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisBasFlag)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisFatNo)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisKapFlag)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisCarUnvan)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisEvrakNo3)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisSaat)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisEvrakNo2)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisEvrakNo)
        Me.tabFisBilgileri.Controls.Add(Me.txtIrsFisTar)
        Me.tabFisBilgileri.ImageOptions.Image = CType(resources.GetObject("tabFisBilgileri.ImageOptions.Image"), System.Drawing.Image)
        Me.tabFisBilgileri.Name = "tabFisBilgileri"
        Me.tabFisBilgileri.Size = New System.Drawing.Size(1648, 200)
        Me.tabFisBilgileri.Text = "&Fiş Bilgileri"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(9, 171)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl25.TabIndex = 2000000052
        Me.LabelControl25.Text = "Teslimat Şekli"
        '
        'txtIrsFisAnaDepo
        '
        Me.txtIrsFisAnaDepo.EnterMoveNextControl = True
        Me.txtIrsFisAnaDepo.Location = New System.Drawing.Point(574, 142)
        Me.txtIrsFisAnaDepo.MenuManager = Me.BarManager1
        Me.txtIrsFisAnaDepo.Name = "txtIrsFisAnaDepo"
        Me.txtIrsFisAnaDepo.Properties.AutoHeight = False
        EditorButtonImageOptions2.Image = My.Resources.Resources.apply_16x16
        Me.txtIrsFisAnaDepo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 22, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Enter)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtIrsFisAnaDepo.Size = New System.Drawing.Size(190, 20)
        Me.txtIrsFisAnaDepo.TabIndex = 16
        '
        'LabelControl101
        '
        Me.LabelControl101.Location = New System.Drawing.Point(499, 145)
        Me.LabelControl101.Name = "LabelControl101"
        Me.LabelControl101.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl101.TabIndex = 10
        Me.LabelControl101.Text = "Depo"
        '
        'GroupControl17
        '
        Me.GroupControl17.CaptionImageOptions.Image = My.Resources.Resources.botask_16x16
        Me.GroupControl17.Controls.Add(Me.txtEposta)
        Me.GroupControl17.Controls.Add(Me.LabelControl126)
        Me.GroupControl17.Controls.Add(Me.LabelControl125)
        Me.GroupControl17.Controls.Add(Me.LabelControl124)
        Me.GroupControl17.Controls.Add(Me.txtGonderimSekli)
        Me.GroupControl17.Controls.Add(Me.txtIrsFisEFatFlag)
        Me.GroupControl17.Location = New System.Drawing.Point(896, 11)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(366, 110)
        Me.GroupControl17.TabIndex = 22
        Me.GroupControl17.Text = "E-İrsaliye Bilgileri"
        '
        'txtEposta
        '
        Me.txtEposta.EnterMoveNextControl = True
        Me.txtEposta.Location = New System.Drawing.Point(87, 77)
        Me.txtEposta.MenuManager = Me.BarManager1
        Me.txtEposta.Name = "txtEposta"
        Me.txtEposta.Size = New System.Drawing.Size(274, 22)
        Me.txtEposta.TabIndex = 2
        '
        'LabelControl126
        '
        Me.LabelControl126.Location = New System.Drawing.Point(7, 80)
        Me.LabelControl126.Name = "LabelControl126"
        Me.LabelControl126.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl126.TabIndex = 42
        Me.LabelControl126.Text = "E-Posta"
        '
        'LabelControl125
        '
        Me.LabelControl125.Location = New System.Drawing.Point(7, 56)
        Me.LabelControl125.Name = "LabelControl125"
        Me.LabelControl125.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl125.TabIndex = 41
        Me.LabelControl125.Text = "Gönderim Şekli"
        '
        'LabelControl124
        '
        Me.LabelControl124.Location = New System.Drawing.Point(7, 30)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl124.TabIndex = 40
        Me.LabelControl124.Text = "Belge Tipi"
        '
        'txtGonderimSekli
        '
        Me.txtGonderimSekli.EnterMoveNextControl = True
        Me.txtGonderimSekli.Location = New System.Drawing.Point(87, 51)
        Me.txtGonderimSekli.Name = "txtGonderimSekli"
        Me.txtGonderimSekli.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", 23, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtGonderimSekli.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("id", "id", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default], DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("name", "Seçim Yapınız ...")})
        Me.txtGonderimSekli.Properties.NullText = ""
        Me.txtGonderimSekli.Size = New System.Drawing.Size(274, 22)
        Me.txtGonderimSekli.TabIndex = 1
        '
        'txtIrsFisEFatFlag
        '
        Me.txtIrsFisEFatFlag.EnterMoveNextControl = True
        Me.txtIrsFisEFatFlag.Location = New System.Drawing.Point(87, 25)
        Me.txtIrsFisEFatFlag.MenuManager = Me.BarManager1
        Me.txtIrsFisEFatFlag.Name = "txtIrsFisEFatFlag"
    End Sub

End Class
