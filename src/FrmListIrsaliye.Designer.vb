Partial Class FrmListIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListIrsaliye))
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.lkIrsTip = New DevExpress.XtraEditors.LookUpEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnFaturalandir = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnTopluFaturalandir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuzenle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYenile = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnFisListesiDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKalemListesiDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BTNCARKART = New DevExpress.XtraBars.BarButtonItem()
        Me.BTNFATURA = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtirsaliyeno2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtirsaliyeno1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtozkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtozkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtozkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtunvan1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txttarih2 = New DevExpress.XtraEditors.DateEdit()
        Me.txttarih1 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewIrsaliyeListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colIRSFISTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISREFNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISTIPI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISCARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISCARUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISOZKOD1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISOZKOD2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISOZKOD3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISANADEPO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISIPTALFLAG2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISKAYNAK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colIRSFISFATTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISFATURANO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISEVRAKNO1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISMALTOP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISKDVTUTARI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISTEVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISGENTOPLAM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISIADEFLAG2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFTACIKLAMA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISTEVKIFATFLAG2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISKDVMATRAHI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISISYKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISMASMER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISKDVDAHILFLAG2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISVADETAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISFATREFNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISSATKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.secPlasiyer = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.grpKalemBilgi = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewIrsaliyeKalemListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colIRSHARBARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARKODTIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARSTKKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARSTKCINS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMIKTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMIKTAR2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMIKTAR3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMIKTAR4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMIKTAR5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARNETFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARFIYTIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARKDVYUZ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARNETTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARISKYUZ1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARISKYUZ2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARISKYUZ3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARISKYUZ4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARISKYUZ5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDEPOKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARPARTINO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARBENZERKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHAROZDESKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMASMER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARACIKLAMA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARACIKLAMA1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARACIKLAMA2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARACIKLAMA3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHAREKCHAR1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARKDVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARKDVMATRAH = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARGCFLAG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARIADE2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colIRSHARTIPI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARMUHKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDOVKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDOVKUR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDOVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDOVFIYAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARDOVTUR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARIPTALFLAG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARAMBALAJ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSHARAMBALAJMIK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockPanel1.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.lkIrsTip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtirsaliyeno2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtirsaliyeno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtozkod3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtozkod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtozkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtunvan1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttarih2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttarih2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttarih1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttarih1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewIrsaliyeListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpKalemBilgi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKalemBilgi.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewIrsaliyeKalemListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.HiddenPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockPanel1})
        Me.DockManager1.MenuManager = Me.BarManager1
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl"})
        '
        'DockPanel1
        '
        Me.DockPanel1.Controls.Add(Me.DockPanel1_Container)
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DockPanel1.ID = New System.Guid("359ee5b4-e6f3-4e32-9eaa-683256ec283b")
        Me.DockPanel1.Location = New System.Drawing.Point(0, 24)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(355, 200)
        Me.DockPanel1.SavedDock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DockPanel1.SavedIndex = 0
        Me.DockPanel1.Size = New System.Drawing.Size(355, 547)
        Me.DockPanel1.Text = "Listeleme Kriterleri"
        Me.DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.lkIrsTip)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl4)
        Me.DockPanel1_Container.Controls.Add(Me.SimpleButton1)
        Me.DockPanel1_Container.Controls.Add(Me.txtirsaliyeno2)
        Me.DockPanel1_Container.Controls.Add(Me.txtirsaliyeno1)
        Me.DockPanel1_Container.Controls.Add(Me.txtozkod3)
        Me.DockPanel1_Container.Controls.Add(Me.txtozkod2)
        Me.DockPanel1_Container.Controls.Add(Me.txtozkod1)
        Me.DockPanel1_Container.Controls.Add(Me.txtunvan1)
        Me.DockPanel1_Container.Controls.Add(Me.txtcarkod1)
        Me.DockPanel1_Container.Controls.Add(Me.txttarih2)
        Me.DockPanel1_Container.Controls.Add(Me.txttarih1)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl13)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl8)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl11)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl9)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl7)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl5)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl2)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl3)
        Me.DockPanel1_Container.Controls.Add(Me.LabelControl1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 26)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(348, 518)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'lkIrsTip
        '
        Me.lkIrsTip.Location = New System.Drawing.Point(71, 11)
        Me.lkIrsTip.MenuManager = Me.BarManager1
        Me.lkIrsTip.Name = "lkIrsTip"
        Me.lkIrsTip.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkIrsTip.Properties.NullText = "İrsaliye Tipleri"
        Me.lkIrsTip.Size = New System.Drawing.Size(265, 22)
        Me.lkIrsTip.TabIndex = 8
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockManager = Me.DockManager1
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDuzenle, Me.btnYeni, Me.btnFisListesiDisaVer, Me.btnYenile, Me.btnKapat, Me.BTNCARKART, Me.BTNFATURA, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BtnTopluFaturalandir, Me.BtnFaturalandir, Me.BarSubItem1, Me.btnKalemListesiDisaVer})
        Me.BarManager1.MaxItemId = 16
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BtnFaturalandir, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BtnTopluFaturalandir, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuzenle, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni İrsaliye"
        Me.btnYeni.Id = 1
        Me.btnYeni.ImageOptions.Image = CType(resources.GetObject("btnYeni.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnYeni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeni.Name = "btnYeni"
        '
        'BtnFaturalandir
        '
        Me.BtnFaturalandir.Caption = "Faturalandır"
        Me.BtnFaturalandir.Id = 13
        Me.BtnFaturalandir.ImageOptions.Image = CType(resources.GetObject("BtnFaturalandir.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnFaturalandir.Name = "BtnFaturalandir"
        Me.BtnFaturalandir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BtnTopluFaturalandir
        '
        Me.BtnTopluFaturalandir.Caption = "Toplu Faturalandır"
        Me.BtnTopluFaturalandir.Id = 12
        Me.BtnTopluFaturalandir.ImageOptions.Image = CType(resources.GetObject("BtnTopluFaturalandir.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnTopluFaturalandir.ImageOptions.LargeImage = CType(resources.GetObject("BtnTopluFaturalandir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BtnTopluFaturalandir.Name = "BtnTopluFaturalandir"
        Me.BtnTopluFaturalandir.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnDuzenle
        '
        Me.btnDuzenle.Caption = "Düzenle"
        Me.btnDuzenle.Id = 0
        Me.btnDuzenle.ImageOptions.Image = CType(resources.GetObject("btnDuzenle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDuzenle.ImageOptions.LargeImage = CType(resources.GetObject("btnDuzenle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDuzenle.Name = "btnDuzenle"
        '
        'btnYenile
        '
        Me.btnYenile.Caption = "Yenile"
        Me.btnYenile.Id = 3
        Me.btnYenile.ImageOptions.Image = CType(resources.GetObject("btnYenile.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYenile.ImageOptions.LargeImage = CType(resources.GetObject("btnYenile.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYenile.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.btnYenile.Name = "btnYenile"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Dışa Ver"
        Me.BarSubItem1.Id = 14
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnFisListesiDisaVer, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKalemListesiDisaVer)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnFisListesiDisaVer
        '
        Me.btnFisListesiDisaVer.Caption = "Fiş Listesi Dışa Ver"
        Me.btnFisListesiDisaVer.Id = 2
        Me.btnFisListesiDisaVer.ImageOptions.Image = CType(resources.GetObject("btnFisListesiDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFisListesiDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnFisListesiDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnFisListesiDisaVer.Name = "btnFisListesiDisaVer"
        '
        'btnKalemListesiDisaVer
        '
        Me.btnKalemListesiDisaVer.Caption = "Kalem Listesi Dışa Ver"
        Me.btnKalemListesiDisaVer.Id = 15
        Me.btnKalemListesiDisaVer.ImageOptions.Image = CType(resources.GetObject("btnKalemListesiDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKalemListesiDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnKalemListesiDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKalemListesiDisaVer.Name = "btnKalemListesiDisaVer"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 4
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.Name = "btnKapat"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1438, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 740)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1438, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 707)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1438, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 707)
        '
        'BTNCARKART
        '
        Me.BTNCARKART.Caption = "Seçili Cari Kart Bilgileri"
        Me.BTNCARKART.Enabled = False
        Me.BTNCARKART.Id = 6
        Me.BTNCARKART.Name = "BTNCARKART"
        '
        'BTNFATURA
        '
        Me.BTNFATURA.Caption = "Seçili Fatura Bilgileri"
        Me.BTNFATURA.Enabled = False
        Me.BTNFATURA.Id = 7
        Me.BTNFATURA.Name = "BTNFATURA"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Stok Kartı"
        Me.BarButtonItem6.Id = 8
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Stok Hareketleri"
        Me.BarButtonItem7.Id = 9
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Hizmet Kartı"
        Me.BarButtonItem8.Id = 10
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Dışa Ver"
        Me.BarButtonItem9.Id = 11
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(3, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "İrsaliye Tipi"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(237, 218)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(99, 30)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "Listele"
        '
        'txtirsaliyeno2
        '
        Me.txtirsaliyeno2.Location = New System.Drawing.Point(236, 115)
        Me.txtirsaliyeno2.Name = "txtirsaliyeno2"
        Me.txtirsaliyeno2.Size = New System.Drawing.Size(100, 22)
        Me.txtirsaliyeno2.TabIndex = 3
        '
        'txtirsaliyeno1
        '
        Me.txtirsaliyeno1.Location = New System.Drawing.Point(71, 115)
        Me.txtirsaliyeno1.Name = "txtirsaliyeno1"
        Me.txtirsaliyeno1.Size = New System.Drawing.Size(100, 22)
        Me.txtirsaliyeno1.TabIndex = 3
        '
        'txtozkod3
        '
        Me.txtozkod3.Location = New System.Drawing.Point(71, 192)
        Me.txtozkod3.Name = "txtozkod3"
        Me.txtozkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtozkod3.Size = New System.Drawing.Size(265, 22)
        Me.txtozkod3.TabIndex = 2
        '
        'txtozkod2
        '
        Me.txtozkod2.Location = New System.Drawing.Point(71, 166)
        Me.txtozkod2.Name = "txtozkod2"
        Me.txtozkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtozkod2.Size = New System.Drawing.Size(265, 22)
        Me.txtozkod2.TabIndex = 2
        '
        'txtozkod1
        '
        Me.txtozkod1.Location = New System.Drawing.Point(71, 140)
        Me.txtozkod1.Name = "txtozkod1"
        Me.txtozkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtozkod1.Size = New System.Drawing.Size(265, 22)
        Me.txtozkod1.TabIndex = 2
        '
        'txtunvan1
        '
        Me.txtunvan1.Location = New System.Drawing.Point(71, 89)
        Me.txtunvan1.Name = "txtunvan1"
        Me.txtunvan1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtunvan1.Size = New System.Drawing.Size(265, 22)
        Me.txtunvan1.TabIndex = 2
        '
        'txtcarkod1
        '
        Me.txtcarkod1.Location = New System.Drawing.Point(71, 63)
        Me.txtcarkod1.Name = "txtcarkod1"
        Me.txtcarkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtcarkod1.Size = New System.Drawing.Size(265, 22)
        Me.txtcarkod1.TabIndex = 2
        '
        'txttarih2
        '
        Me.txttarih2.EditValue = Nothing
        Me.txttarih2.Location = New System.Drawing.Point(236, 37)
        Me.txttarih2.Name = "txttarih2"
        Me.txttarih2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txttarih2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txttarih2.Size = New System.Drawing.Size(100, 22)
        Me.txttarih2.TabIndex = 1
        '
        'txttarih1
        '
        Me.txttarih1.EditValue = Nothing
        Me.txttarih1.Location = New System.Drawing.Point(71, 37)
        Me.txttarih1.Name = "txttarih1"
        Me.txttarih1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txttarih1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txttarih1.Size = New System.Drawing.Size(100, 22)
        Me.txttarih1.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(3, 195)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Özel Kod 3"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(179, 118)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "İrsaliye No"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(3, 169)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Özel Kod 2"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(3, 143)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl9.TabIndex = 0
        Me.LabelControl9.Text = "Özel Kod 1"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(3, 118)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "İrsaliye No"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(3, 92)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "Ünvanı"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(179, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Tarih"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(3, 66)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Cari Kodu"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(3, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Tarih"
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.SplitContainerControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 33)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1438, 707)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Liste"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(2, 22)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.grpKalemBilgi)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1434, 683)
        Me.SplitContainerControl1.SplitterPosition = 298
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridViewIrsaliyeListesi
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemLookUpEdit1, Me.secPlasiyer})
        Me.GridControl1.Size = New System.Drawing.Size(1434, 298)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewIrsaliyeListesi})
        '
        'GridViewIrsaliyeListesi
        '
        Me.GridViewIrsaliyeListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colIRSFISTAR, Me.colIRSFISREFNO, Me.colIRSFISTIPI, Me.colIRSFISCARKOD, Me.colIRSFISCARUNVAN, Me.colIRSFISOZKOD1, Me.colIRSFISOZKOD2, Me.colIRSFISOZKOD3, Me.colIRSFISANADEPO, Me.colIRSFISIPTALFLAG2, Me.colIRSFISKAYNAK, Me.colIRSFISFATTAR, Me.colIRSFISFATURANO, Me.colIRSFISEVRAKNO1, Me.colIRSFISMALTOP, Me.colIRSFISKDVTUTARI, Me.colIRSFISTEVTUTAR, Me.colIRSFISGENTOPLAM, Me.colIRSFISIADEFLAG2, Me.colIRSFTACIKLAMA, Me.colIRSFISTEVKIFATFLAG2, Me.colIRSFISKDVMATRAHI, Me.colIRSFISISYKOD, Me.colIRSFISMASMER, Me.colIRSFISKDVDAHILFLAG2, Me.colIRSFISVADETAR, Me.colIRSFISFATREFNO, Me.colIRSFISSATKOD})
        Me.GridViewIrsaliyeListesi.GridControl = Me.GridControl1
        Me.GridViewIrsaliyeListesi.Name = "GridViewIrsaliyeListesi"
        '
        'colIRSFISTAR
        '
        Me.colIRSFISTAR.Caption = "Tarih"
        Me.colIRSFISTAR.FieldName = "IRSFISTAR"
        Me.colIRSFISTAR.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.colIRSFISTAR.Name = "colIRSFISTAR"
        Me.colIRSFISTAR.OptionsColumn.FixedWidth = True
        Me.colIRSFISTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "IRSFISTAR", "{0}")})
        Me.colIRSFISTAR.Visible = True
        Me.colIRSFISTAR.VisibleIndex = 0
        '
        'colIRSFISREFNO
        '
        Me.colIRSFISREFNO.Caption = "Ref No"
        Me.colIRSFISREFNO.FieldName = "IRSFISREFNO"
        Me.colIRSFISREFNO.Name = "colIRSFISREFNO"
        Me.colIRSFISREFNO.Visible = True
        Me.colIRSFISREFNO.VisibleIndex = 1
        '
        'colIRSFISTIPI
        '
        Me.colIRSFISTIPI.Caption = "Fiş Tipi"
        Me.colIRSFISTIPI.FieldName = "IRSFISTIPI"
        Me.colIRSFISTIPI.Name = "colIRSFISTIPI"
        Me.colIRSFISTIPI.Visible = True
        Me.colIRSFISTIPI.VisibleIndex = 2
        '
        'colIRSFISCARKOD
        '
        Me.colIRSFISCARKOD.Caption = "Cari Kod"
        Me.colIRSFISCARKOD.FieldName = "IRSFISCARKOD"
        Me.colIRSFISCARKOD.Name = "colIRSFISCARKOD"
        Me.colIRSFISCARKOD.Visible = True
        Me.colIRSFISCARKOD.VisibleIndex = 4
        '
        'colIRSFISCARUNVAN
        '
        Me.colIRSFISCARUNVAN.Caption = "Cari Ünvan"
        Me.colIRSFISCARUNVAN.FieldName = "IRSFISCARUNVAN"
        Me.colIRSFISCARUNVAN.Name = "colIRSFISCARUNVAN"
        Me.colIRSFISCARUNVAN.Visible = True
        Me.colIRSFISCARUNVAN.VisibleIndex = 5
        '
        'colIRSFISOZKOD1
        '
        Me.colIRSFISOZKOD1.Caption = "Özel Kod 1"
        Me.colIRSFISOZKOD1.FieldName = "IRSFISOZKOD1"
        Me.colIRSFISOZKOD1.Name = "colIRSFISOZKOD1"
        Me.colIRSFISOZKOD1.Visible = True
        Me.colIRSFISOZKOD1.VisibleIndex = 8
        '
        'colIRSFISOZKOD2
        '
        Me.colIRSFISOZKOD2.Caption = "Özel Kod 2"
        Me.colIRSFISOZKOD2.FieldName = "IRSFISOZKOD2"
        Me.colIRSFISOZKOD2.Name = "colIRSFISOZKOD2"
        Me.colIRSFISOZKOD2.Visible = True
        Me.colIRSFISOZKOD2.VisibleIndex = 9
        '
        'colIRSFISOZKOD3
        '
        Me.colIRSFISOZKOD3.Caption = "Özel Kod 3"
        Me.colIRSFISOZKOD3.FieldName = "IRSFISOZKOD3"
        Me.colIRSFISOZKOD3.Name = "colIRSFISOZKOD3"
        Me.colIRSFISOZKOD3.Visible = True
        Me.colIRSFISOZKOD3.VisibleIndex = 10
        '
        'colIRSFISANADEPO
        '
        Me.colIRSFISANADEPO.Caption = "Depo Kodu"
        Me.colIRSFISANADEPO.FieldName = "IRSFISANADEPO"
        Me.colIRSFISANADEPO.Name = "colIRSFISANADEPO"
        Me.colIRSFISANADEPO.Visible = True
        Me.colIRSFISANADEPO.VisibleIndex = 11
        '
        'colIRSFISIPTALFLAG2
        '
        Me.colIRSFISIPTALFLAG2.Caption = "İptal Mi?"
        Me.colIRSFISIPTALFLAG2.FieldName = "IRSFISIPTALFLAG2"
        Me.colIRSFISIPTALFLAG2.Name = "colIRSFISIPTALFLAG2"
        Me.colIRSFISIPTALFLAG2.Visible = True
        Me.colIRSFISIPTALFLAG2.VisibleIndex = 13
        Me.colIRSFISIPTALFLAG2.Width = 68
        '
        'colIRSFISKAYNAK
        '
        Me.colIRSFISKAYNAK.Caption = "Kaynak Modül"
        Me.colIRSFISKAYNAK.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colIRSFISKAYNAK.FieldName = "IRSFISKAYNAK"
        Me.colIRSFISKAYNAK.Name = "colIRSFISKAYNAK"
        Me.colIRSFISKAYNAK.Visible = True
        Me.colIRSFISKAYNAK.VisibleIndex = 15
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        '
        'colIRSFISFATTAR
        '
        Me.colIRSFISFATTAR.Caption = "Fatura Tarihi"
        Me.colIRSFISFATTAR.FieldName = "IRSFISFATTAR"
        Me.colIRSFISFATTAR.Name = "colIRSFISFATTAR"
        Me.colIRSFISFATTAR.Visible = True
        Me.colIRSFISFATTAR.VisibleIndex = 6
        Me.colIRSFISFATTAR.Width = 88
        '
        'colIRSFISFATURANO
        '
        Me.colIRSFISFATURANO.Caption = "Fatura No"
        Me.colIRSFISFATURANO.FieldName = "IRSFISFATURANO"
        Me.colIRSFISFATURANO.Name = "colIRSFISFATURANO"
        Me.colIRSFISFATURANO.Visible = True
        Me.colIRSFISFATURANO.VisibleIndex = 27
        '
        'colIRSFISEVRAKNO1
        '
        Me.colIRSFISEVRAKNO1.Caption = "İrsaliye No"
        Me.colIRSFISEVRAKNO1.FieldName = "IRSFISEVRAKNO1"
        Me.colIRSFISEVRAKNO1.Name = "colIRSFISEVRAKNO1"
        Me.colIRSFISEVRAKNO1.Visible = True
        Me.colIRSFISEVRAKNO1.VisibleIndex = 19
        '
        'colIRSFISMALTOP
        '
        Me.colIRSFISMALTOP.Caption = "Mal Toplamı"
        Me.colIRSFISMALTOP.FieldName = "IRSFISMALTOP"
        Me.colIRSFISMALTOP.Name = "colIRSFISMALTOP"
        Me.colIRSFISMALTOP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSFISMALTOP", "{0:n2}")})
        Me.colIRSFISMALTOP.Tag = "FIYAT"
        Me.colIRSFISMALTOP.Visible = True
        Me.colIRSFISMALTOP.VisibleIndex = 23
        '
        'colIRSFISKDVTUTARI
        '
        Me.colIRSFISKDVTUTARI.Caption = "KDV Tutarı"
        Me.colIRSFISKDVTUTARI.FieldName = "IRSFISKDVTUTARI"
        Me.colIRSFISKDVTUTARI.Name = "colIRSFISKDVTUTARI"
        Me.colIRSFISKDVTUTARI.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSFISKDVTUTARI", "{0:n2}")})
        Me.colIRSFISKDVTUTARI.Tag = "FIYAT"
        Me.colIRSFISKDVTUTARI.Visible = True
        Me.colIRSFISKDVTUTARI.VisibleIndex = 25
        '
        'colIRSFISTEVTUTAR
        '
        Me.colIRSFISTEVTUTAR.Caption = "Tevkifat Tutarı"
        Me.colIRSFISTEVTUTAR.FieldName = "IRSFISTEVTUTAR"
        Me.colIRSFISTEVTUTAR.Name = "colIRSFISTEVTUTAR"
        Me.colIRSFISTEVTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSFISTEVTUTAR", "{0:n2}")})
        Me.colIRSFISTEVTUTAR.Tag = "FIYAT"
        Me.colIRSFISTEVTUTAR.Visible = True
        Me.colIRSFISTEVTUTAR.VisibleIndex = 22
        '
        'colIRSFISGENTOPLAM
        '
        Me.colIRSFISGENTOPLAM.Caption = "Genel Toplam"
        Me.colIRSFISGENTOPLAM.FieldName = "IRSFISGENTOPLAM"
        Me.colIRSFISGENTOPLAM.Name = "colIRSFISGENTOPLAM"
        Me.colIRSFISGENTOPLAM.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSFISGENTOPLAM", "{0:n2}")})
        Me.colIRSFISGENTOPLAM.Tag = "FIYAT"
        Me.colIRSFISGENTOPLAM.Visible = True
        Me.colIRSFISGENTOPLAM.VisibleIndex = 26
        '
        'colIRSFISIADEFLAG2
        '
        Me.colIRSFISIADEFLAG2.Caption = "İade Mi?"
        Me.colIRSFISIADEFLAG2.FieldName = "IRSFISIADEFLAG2"
        Me.colIRSFISIADEFLAG2.Name = "colIRSFISIADEFLAG2"
        Me.colIRSFISIADEFLAG2.Visible = True
        Me.colIRSFISIADEFLAG2.VisibleIndex = 12
        '
        'colIRSFTACIKLAMA
        '
        Me.colIRSFTACIKLAMA.Caption = "Fiş Tip Açıklama"
        Me.colIRSFTACIKLAMA.FieldName = "IRSFTACIKLAMA"
        Me.colIRSFTACIKLAMA.Name = "colIRSFTACIKLAMA"
        Me.colIRSFTACIKLAMA.Visible = True
        Me.colIRSFTACIKLAMA.VisibleIndex = 3
        Me.colIRSFTACIKLAMA.Width = 105
        '
        'colIRSFISTEVKIFATFLAG2
        '
        Me.colIRSFISTEVKIFATFLAG2.Caption = "Tevkifatlı Mı?"
        Me.colIRSFISTEVKIFATFLAG2.FieldName = "IRSFISTEVKIFATFLAG2"
        Me.colIRSFISTEVKIFATFLAG2.Name = "colIRSFISTEVKIFATFLAG2"
        Me.colIRSFISTEVKIFATFLAG2.Visible = True
        Me.colIRSFISTEVKIFATFLAG2.VisibleIndex = 21
        '
        'colIRSFISKDVMATRAHI
        '
        Me.colIRSFISKDVMATRAHI.Caption = "Kdv Matrahı"
        Me.colIRSFISKDVMATRAHI.FieldName = "IRSFISKDVMATRAHI"
        Me.colIRSFISKDVMATRAHI.Name = "colIRSFISKDVMATRAHI"
        Me.colIRSFISKDVMATRAHI.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSFISKDVMATRAHI", "{0:N2}")})
        Me.colIRSFISKDVMATRAHI.Tag = "FIYAT"
        Me.colIRSFISKDVMATRAHI.Visible = True
        Me.colIRSFISKDVMATRAHI.VisibleIndex = 24
        '
        'colIRSFISISYKOD
        '
        Me.colIRSFISISYKOD.Caption = "İşyeri Kodu"
        Me.colIRSFISISYKOD.FieldName = "IRSFISISYKOD"
        Me.colIRSFISISYKOD.Name = "colIRSFISISYKOD"
        Me.colIRSFISISYKOD.Visible = True
        Me.colIRSFISISYKOD.VisibleIndex = 7
        Me.colIRSFISISYKOD.Width = 84
        '
        'colIRSFISMASMER
        '
        Me.colIRSFISMASMER.Caption = "Masraf Merkezi"
        Me.colIRSFISMASMER.FieldName = "IRSFISMASMER"
        Me.colIRSFISMASMER.Name = "colIRSFISMASMER"
        Me.colIRSFISMASMER.Visible = True
        Me.colIRSFISMASMER.VisibleIndex = 18
        '
        'colIRSFISKDVDAHILFLAG2
        '
        Me.colIRSFISKDVDAHILFLAG2.Caption = "Kdv Dahil Mi?"
        Me.colIRSFISKDVDAHILFLAG2.FieldName = "IRSFISKDVDAHILFLAG2"
        Me.colIRSFISKDVDAHILFLAG2.Name = "colIRSFISKDVDAHILFLAG2"
        Me.colIRSFISKDVDAHILFLAG2.Visible = True
        Me.colIRSFISKDVDAHILFLAG2.VisibleIndex = 20
        '
        'colIRSFISVADETAR
        '
        Me.colIRSFISVADETAR.Caption = "Vade Tarihi"
        Me.colIRSFISVADETAR.DisplayFormat.FormatString = "d"
        Me.colIRSFISVADETAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colIRSFISVADETAR.FieldName = "IRSFISVADETAR"
        Me.colIRSFISVADETAR.Name = "colIRSFISVADETAR"
        Me.colIRSFISVADETAR.Visible = True
        Me.colIRSFISVADETAR.VisibleIndex = 17
        '
        'colIRSFISFATREFNO
        '
        Me.colIRSFISFATREFNO.Caption = "Fatura Ref. No"
        Me.colIRSFISFATREFNO.FieldName = "IRSFISFATREFNO"
        Me.colIRSFISFATREFNO.Name = "colIRSFISFATREFNO"
        Me.colIRSFISFATREFNO.Visible = True
        Me.colIRSFISFATREFNO.VisibleIndex = 14
        Me.colIRSFISFATREFNO.Width = 102
        '
        'colIRSFISSATKOD
        '
        Me.colIRSFISSATKOD.Caption = "Plasiyer"
        Me.colIRSFISSATKOD.ColumnEdit = Me.secPlasiyer
        Me.colIRSFISSATKOD.FieldName = "IRSFISSATKOD"
        Me.colIRSFISSATKOD.Name = "colIRSFISSATKOD"
        Me.colIRSFISSATKOD.Visible = True
        Me.colIRSFISSATKOD.VisibleIndex = 16
        '
        'secPlasiyer
        '
        Me.secPlasiyer.AutoHeight = False
        Me.secPlasiyer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secPlasiyer.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSKOD", "Plasiyer Kodu"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("SATPLSUNVAN", "Plasiyer Unvanı")})
        Me.secPlasiyer.Name = "secPlasiyer"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'grpKalemBilgi
        '
        Me.grpKalemBilgi.CaptionImageOptions.Image = CType(resources.GetObject("grpKalemBilgi.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.grpKalemBilgi.Controls.Add(Me.GridControl2)
        Me.grpKalemBilgi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpKalemBilgi.Location = New System.Drawing.Point(0, 0)
        Me.grpKalemBilgi.Name = "grpKalemBilgi"
        Me.grpKalemBilgi.Size = New System.Drawing.Size(1434, 373)
        Me.grpKalemBilgi.TabIndex = 1
        Me.grpKalemBilgi.Text = "Kalem Bilgileri"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 22)
        Me.GridControl2.MainView = Me.GridViewIrsaliyeKalemListesi
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2})
        Me.GridControl2.Size = New System.Drawing.Size(1430, 349)
        Me.GridControl2.TabIndex = 3
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewIrsaliyeKalemListesi})
        '
        'GridViewIrsaliyeKalemListesi
        '
        Me.GridViewIrsaliyeKalemListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colIRSHARBARKOD, Me.colIRSHARKODTIP, Me.colIRSHARSTKKOD, Me.colIRSHARSTKCINS, Me.colIRSHARMIKTAR, Me.colIRSHARMIKTAR2, Me.colIRSHARMIKTAR3, Me.colIRSHARMIKTAR4, Me.colIRSHARMIKTAR5, Me.colIRSHARNETFIYAT, Me.colIRSHARFIYTIP, Me.colIRSHARTUTAR, Me.colIRSHARKDVYUZ, Me.colIRSHARNETTUTAR, Me.colIRSHARISKYUZ1, Me.colIRSHARISKYUZ2, Me.colIRSHARISKYUZ3, Me.colIRSHARISKYUZ4, Me.colIRSHARISKYUZ5, Me.colIRSHARDEPOKOD, Me.colIRSHARPARTINO, Me.colIRSHARBENZERKOD, Me.colIRSHAROZDESKOD, Me.colIRSHARMASMER, Me.colIRSHARACIKLAMA, Me.colIRSHARACIKLAMA1, Me.colIRSHARACIKLAMA2, Me.colIRSHARACIKLAMA3, Me.colIRSHAREKCHAR1, Me.colIRSHARKDVTUTAR, Me.colIRSHARKDVMATRAH, Me.colIRSHARGCFLAG, Me.colIRSHARIADE2, Me.colIRSHARTIPI, Me.colIRSHARMUHKOD, Me.colIRSHARDOVKOD, Me.colIRSHARDOVKUR, Me.colIRSHARDOVTUTAR, Me.colIRSHARDOVFIYAT, Me.colIRSHARDOVTUR, Me.colIRSHARTAR, Me.colIRSHARIPTALFLAG, Me.colIRSHARAMBALAJ, Me.colIRSHARAMBALAJMIK})
        Me.GridViewIrsaliyeKalemListesi.GridControl = Me.GridControl2
        Me.GridViewIrsaliyeKalemListesi.IndicatorWidth = 40
        Me.GridViewIrsaliyeKalemListesi.Name = "GridViewIrsaliyeKalemListesi"
        '
        'colIRSHARBARKOD
        '
        Me.colIRSHARBARKOD.Caption = "Barkod"
        Me.colIRSHARBARKOD.FieldName = "IRSHARBARKOD"
        Me.colIRSHARBARKOD.Name = "colIRSHARBARKOD"
        Me.colIRSHARBARKOD.Visible = True
        Me.colIRSHARBARKOD.VisibleIndex = 32
        Me.colIRSHARBARKOD.Width = 133
        '
        'colIRSHARKODTIP
        '
        Me.colIRSHARKODTIP.Caption = "Kod Tipi"
        Me.colIRSHARKODTIP.FieldName = "IRSHARKODTIP"
        Me.colIRSHARKODTIP.Name = "colIRSHARKODTIP"
        Me.colIRSHARKODTIP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "IRSHARKODTIP", "{0:n0}")})
        Me.colIRSHARKODTIP.Visible = True
        Me.colIRSHARKODTIP.VisibleIndex = 4
        Me.colIRSHARKODTIP.Width = 92
        '
        'colIRSHARSTKKOD
        '
        Me.colIRSHARSTKKOD.Caption = "Ürün Kodu"
        Me.colIRSHARSTKKOD.FieldName = "IRSHARSTKKOD"
        Me.colIRSHARSTKKOD.Name = "colIRSHARSTKKOD"
        Me.colIRSHARSTKKOD.Visible = True
        Me.colIRSHARSTKKOD.VisibleIndex = 5
        Me.colIRSHARSTKKOD.Width = 111
        '
        'colIRSHARSTKCINS
        '
        Me.colIRSHARSTKCINS.Caption = "Ürün Cinsi"
        Me.colIRSHARSTKCINS.FieldName = "IRSHARSTKCINS"
        Me.colIRSHARSTKCINS.Name = "colIRSHARSTKCINS"
        Me.colIRSHARSTKCINS.Visible = True
        Me.colIRSHARSTKCINS.VisibleIndex = 6
        Me.colIRSHARSTKCINS.Width = 246
        '
        'colIRSHARMIKTAR
        '
        Me.colIRSHARMIKTAR.Caption = "Miktar"
        Me.colIRSHARMIKTAR.FieldName = "IRSHARMIKTAR"
        Me.colIRSHARMIKTAR.Name = "colIRSHARMIKTAR"
        Me.colIRSHARMIKTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARMIKTAR", "{0:n4}")})
        Me.colIRSHARMIKTAR.Visible = True
        Me.colIRSHARMIKTAR.VisibleIndex = 7
        '
        'colIRSHARMIKTAR2
        '
        Me.colIRSHARMIKTAR2.Caption = "Miktar 2"
        Me.colIRSHARMIKTAR2.FieldName = "IRSHARMIKTAR2"
        Me.colIRSHARMIKTAR2.Name = "colIRSHARMIKTAR2"
        Me.colIRSHARMIKTAR2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARMIKTAR2", "{0:n4}")})
        Me.colIRSHARMIKTAR2.Visible = True
        Me.colIRSHARMIKTAR2.VisibleIndex = 8
        '
        'colIRSHARMIKTAR3
        '
        Me.colIRSHARMIKTAR3.Caption = "Miktar 3"
        Me.colIRSHARMIKTAR3.FieldName = "IRSHARMIKTAR3"
        Me.colIRSHARMIKTAR3.Name = "colIRSHARMIKTAR3"
        Me.colIRSHARMIKTAR3.Visible = True
        Me.colIRSHARMIKTAR3.VisibleIndex = 9
        '
        'colIRSHARMIKTAR4
        '
        Me.colIRSHARMIKTAR4.Caption = "Miktar 4"
        Me.colIRSHARMIKTAR4.FieldName = "IRSHARMIKTAR4"
        Me.colIRSHARMIKTAR4.Name = "colIRSHARMIKTAR4"
        Me.colIRSHARMIKTAR4.Visible = True
        Me.colIRSHARMIKTAR4.VisibleIndex = 10
        '
        'colIRSHARMIKTAR5
        '
        Me.colIRSHARMIKTAR5.Caption = "Miktar 5"
        Me.colIRSHARMIKTAR5.FieldName = "IRSHARMIKTAR5"
        Me.colIRSHARMIKTAR5.Name = "colIRSHARMIKTAR5"
        Me.colIRSHARMIKTAR5.Visible = True
        Me.colIRSHARMIKTAR5.VisibleIndex = 11
        '
        'colIRSHARNETFIYAT
        '
        Me.colIRSHARNETFIYAT.Caption = "Net Fiyat"
        Me.colIRSHARNETFIYAT.FieldName = "IRSHARNETFIYAT"
        Me.colIRSHARNETFIYAT.Name = "colIRSHARNETFIYAT"
        Me.colIRSHARNETFIYAT.Tag = "FIYAT"
        Me.colIRSHARNETFIYAT.Visible = True
        Me.colIRSHARNETFIYAT.VisibleIndex = 17
        '
        'colIRSHARFIYTIP
        '
        Me.colIRSHARFIYTIP.Caption = "Fiyat"
        Me.colIRSHARFIYTIP.FieldName = "IRSHARFIYAT"
        Me.colIRSHARFIYTIP.Name = "colIRSHARFIYTIP"
        Me.colIRSHARFIYTIP.Tag = "FIYAT"
        Me.colIRSHARFIYTIP.Visible = True
        Me.colIRSHARFIYTIP.VisibleIndex = 12
        '
        'colIRSHARTUTAR
        '
        Me.colIRSHARTUTAR.Caption = "Tutar"
        Me.colIRSHARTUTAR.FieldName = "IRSHARTUTAR"
        Me.colIRSHARTUTAR.Name = "colIRSHARTUTAR"
        Me.colIRSHARTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARTUTAR", "{0:n2}")})
        Me.colIRSHARTUTAR.Tag = "FIYAT"
        Me.colIRSHARTUTAR.Visible = True
        Me.colIRSHARTUTAR.VisibleIndex = 13
        '
        'colIRSHARKDVYUZ
        '
        Me.colIRSHARKDVYUZ.Caption = "Kdv (%)"
        Me.colIRSHARKDVYUZ.FieldName = "IRSHARKDVYUZ"
        Me.colIRSHARKDVYUZ.Name = "colIRSHARKDVYUZ"
        Me.colIRSHARKDVYUZ.Tag = "FIYAT"
        Me.colIRSHARKDVYUZ.Visible = True
        Me.colIRSHARKDVYUZ.VisibleIndex = 14
        '
        'colIRSHARNETTUTAR
        '
        Me.colIRSHARNETTUTAR.Caption = "Net Tutar"
        Me.colIRSHARNETTUTAR.FieldName = "IRSHARNETTUTAR"
        Me.colIRSHARNETTUTAR.Name = "colIRSHARNETTUTAR"
        Me.colIRSHARNETTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARNETTUTAR", "{0:N2}")})
        Me.colIRSHARNETTUTAR.Tag = "FIYAT"
        Me.colIRSHARNETTUTAR.Visible = True
        Me.colIRSHARNETTUTAR.VisibleIndex = 18
        '
        'colIRSHARISKYUZ1
        '
        Me.colIRSHARISKYUZ1.Caption = "İsk. 1 (%)"
        Me.colIRSHARISKYUZ1.FieldName = "IRSHARISKYUZ1"
        Me.colIRSHARISKYUZ1.Name = "colIRSHARISKYUZ1"
        Me.colIRSHARISKYUZ1.Tag = "FIYAT"
        Me.colIRSHARISKYUZ1.Visible = True
        Me.colIRSHARISKYUZ1.VisibleIndex = 21
        '
        'colIRSHARISKYUZ2
        '
        Me.colIRSHARISKYUZ2.Caption = "İsk. 2 (%)"
        Me.colIRSHARISKYUZ2.FieldName = "IRSHARISKYUZ2"
        Me.colIRSHARISKYUZ2.Name = "colIRSHARISKYUZ2"
        Me.colIRSHARISKYUZ2.Tag = "FIYAT"
        Me.colIRSHARISKYUZ2.Visible = True
        Me.colIRSHARISKYUZ2.VisibleIndex = 22
        '
        'colIRSHARISKYUZ3
        '
        Me.colIRSHARISKYUZ3.Caption = "İsk. 3 (%)"
        Me.colIRSHARISKYUZ3.FieldName = "IRSHARISKYUZ3"
        Me.colIRSHARISKYUZ3.Name = "colIRSHARISKYUZ3"
        Me.colIRSHARISKYUZ3.Tag = "FIYAT"
        Me.colIRSHARISKYUZ3.Visible = True
        Me.colIRSHARISKYUZ3.VisibleIndex = 23
        '
        'colIRSHARISKYUZ4
        '
        Me.colIRSHARISKYUZ4.Caption = "İsk. 4 (%)"
        Me.colIRSHARISKYUZ4.FieldName = "IRSHARISKYUZ4"
        Me.colIRSHARISKYUZ4.Name = "colIRSHARISKYUZ4"
        Me.colIRSHARISKYUZ4.Tag = "FIYAT"
        '
        'colIRSHARISKYUZ5
        '
        Me.colIRSHARISKYUZ5.Caption = "İsk. 5 (%)"
        Me.colIRSHARISKYUZ5.FieldName = "IRSHARISKYUZ5"
        Me.colIRSHARISKYUZ5.Name = "colIRSHARISKYUZ5"
        Me.colIRSHARISKYUZ5.Tag = "FIYAT"
        '
        'colIRSHARDEPOKOD
        '
        Me.colIRSHARDEPOKOD.Caption = "Depo Kodu"
        Me.colIRSHARDEPOKOD.FieldName = "IRSHARDEPOKOD"
        Me.colIRSHARDEPOKOD.Name = "colIRSHARDEPOKOD"
        Me.colIRSHARDEPOKOD.Visible = True
        Me.colIRSHARDEPOKOD.VisibleIndex = 30
        '
        'colIRSHARPARTINO
        '
        Me.colIRSHARPARTINO.Caption = "Parti No"
        Me.colIRSHARPARTINO.FieldName = "IRSHARPARTINO"
        Me.colIRSHARPARTINO.Name = "colIRSHARPARTINO"
        Me.colIRSHARPARTINO.Visible = True
        Me.colIRSHARPARTINO.VisibleIndex = 31
        '
        'colIRSHARBENZERKOD
        '
        Me.colIRSHARBENZERKOD.Caption = "Benzer Kod"
        Me.colIRSHARBENZERKOD.FieldName = "IRSHARBENZERKOD"
        Me.colIRSHARBENZERKOD.Name = "colIRSHARBENZERKOD"
        Me.colIRSHARBENZERKOD.Visible = True
        Me.colIRSHARBENZERKOD.VisibleIndex = 33
        '
        'colIRSHAROZDESKOD
        '
        Me.colIRSHAROZDESKOD.Caption = "Özdeş Kod"
        Me.colIRSHAROZDESKOD.FieldName = "IRSHAROZDESKOD"
        Me.colIRSHAROZDESKOD.Name = "colIRSHAROZDESKOD"
        Me.colIRSHAROZDESKOD.Visible = True
        Me.colIRSHAROZDESKOD.VisibleIndex = 34
        '
        'colIRSHARMASMER
        '
        Me.colIRSHARMASMER.Caption = "Masraf Merkezi"
        Me.colIRSHARMASMER.FieldName = "IRSHARMASMER"
        Me.colIRSHARMASMER.Name = "colIRSHARMASMER"
        Me.colIRSHARMASMER.Visible = True
        Me.colIRSHARMASMER.VisibleIndex = 35
        '
        'colIRSHARACIKLAMA
        '
        Me.colIRSHARACIKLAMA.Caption = "Açıklama"
        Me.colIRSHARACIKLAMA.FieldName = "IRSHARACIKLAMA"
        Me.colIRSHARACIKLAMA.Name = "colIRSHARACIKLAMA"
        Me.colIRSHARACIKLAMA.Visible = True
        Me.colIRSHARACIKLAMA.VisibleIndex = 36
        '
        'colIRSHARACIKLAMA1
        '
        Me.colIRSHARACIKLAMA1.Caption = "Açıklama 1"
        Me.colIRSHARACIKLAMA1.FieldName = "IRSHARACIKLAMA1"
        Me.colIRSHARACIKLAMA1.Name = "colIRSHARACIKLAMA1"
        Me.colIRSHARACIKLAMA1.Visible = True
        Me.colIRSHARACIKLAMA1.VisibleIndex = 37
        '
        'colIRSHARACIKLAMA2
        '
        Me.colIRSHARACIKLAMA2.Caption = "Açıklama 2"
        Me.colIRSHARACIKLAMA2.FieldName = "IRSHARACIKLAMA2"
        Me.colIRSHARACIKLAMA2.Name = "colIRSHARACIKLAMA2"
        Me.colIRSHARACIKLAMA2.Visible = True
        Me.colIRSHARACIKLAMA2.VisibleIndex = 38
        '
        'colIRSHARACIKLAMA3
        '
        Me.colIRSHARACIKLAMA3.Caption = "Açıklama 3"
        Me.colIRSHARACIKLAMA3.FieldName = "IRSHARACIKLAMA3"
        Me.colIRSHARACIKLAMA3.Name = "colIRSHARACIKLAMA3"
        Me.colIRSHARACIKLAMA3.Visible = True
        Me.colIRSHARACIKLAMA3.VisibleIndex = 39
        '
        'colIRSHAREKCHAR1
        '
        Me.colIRSHAREKCHAR1.Caption = "Tevkifat Kodu"
        Me.colIRSHAREKCHAR1.FieldName = "IRSHAREKCHAR1"
        Me.colIRSHAREKCHAR1.Name = "colIRSHAREKCHAR1"
        Me.colIRSHAREKCHAR1.Visible = True
        Me.colIRSHAREKCHAR1.VisibleIndex = 40
        '
        'colIRSHARKDVTUTAR
        '
        Me.colIRSHARKDVTUTAR.Caption = "Kdv Tutarı"
        Me.colIRSHARKDVTUTAR.FieldName = "IRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.Name = "colIRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARKDVTUTAR", "{0:n2}")})
        Me.colIRSHARKDVTUTAR.Tag = "FIYAT"
        Me.colIRSHARKDVTUTAR.Visible = True
        Me.colIRSHARKDVTUTAR.VisibleIndex = 19
        '
        'colIRSHARKDVMATRAH
        '
        Me.colIRSHARKDVMATRAH.Caption = "Kdv Matrahı"
        Me.colIRSHARKDVMATRAH.FieldName = "IRSHARKDVMATRAH"
        Me.colIRSHARKDVMATRAH.Name = "colIRSHARKDVMATRAH"
        Me.colIRSHARKDVMATRAH.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARKDVMATRAH", "{0:n2}")})
        Me.colIRSHARKDVMATRAH.Tag = "FIYAT"
        Me.colIRSHARKDVMATRAH.Visible = True
        Me.colIRSHARKDVMATRAH.VisibleIndex = 20
        '
        'colIRSHARGCFLAG
        '
        Me.colIRSHARGCFLAG.Caption = "Alış / Satış"
        Me.colIRSHARGCFLAG.FieldName = "IRSHARGCFLAG"
        Me.colIRSHARGCFLAG.Name = "colIRSHARGCFLAG"
        Me.colIRSHARGCFLAG.Visible = True
        Me.colIRSHARGCFLAG.VisibleIndex = 41
        '
        'colIRSHARIADE2
        '
        Me.colIRSHARIADE2.Caption = "Iade Mi ?"
        Me.colIRSHARIADE2.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.colIRSHARIADE2.FieldName = "IRSHARIADE2"
        Me.colIRSHARIADE2.Name = "colIRSHARIADE2"
        Me.colIRSHARIADE2.Visible = True
        Me.colIRSHARIADE2.VisibleIndex = 3
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'colIRSHARTIPI
        '
        Me.colIRSHARTIPI.Caption = "Fiş Tipi"
        Me.colIRSHARTIPI.FieldName = "IRSHARTIPI"
        Me.colIRSHARTIPI.Name = "colIRSHARTIPI"
        Me.colIRSHARTIPI.Visible = True
        Me.colIRSHARTIPI.VisibleIndex = 1
        '
        'colIRSHARMUHKOD
        '
        Me.colIRSHARMUHKOD.Caption = "Muhasebe Kodu"
        Me.colIRSHARMUHKOD.FieldName = "IRSHARMUHKOD"
        Me.colIRSHARMUHKOD.Name = "colIRSHARMUHKOD"
        Me.colIRSHARMUHKOD.Visible = True
        Me.colIRSHARMUHKOD.VisibleIndex = 29
        '
        'colIRSHARDOVKOD
        '
        Me.colIRSHARDOVKOD.Caption = "Döviz Kodu"
        Me.colIRSHARDOVKOD.FieldName = "IRSHARDOVKOD"
        Me.colIRSHARDOVKOD.Name = "colIRSHARDOVKOD"
        Me.colIRSHARDOVKOD.Visible = True
        Me.colIRSHARDOVKOD.VisibleIndex = 24
        '
        'colIRSHARDOVKUR
        '
        Me.colIRSHARDOVKUR.Caption = "Döviz Kuru"
        Me.colIRSHARDOVKUR.FieldName = "IRSHARDOVKUR"
        Me.colIRSHARDOVKUR.Name = "colIRSHARDOVKUR"
        Me.colIRSHARDOVKUR.Visible = True
        Me.colIRSHARDOVKUR.VisibleIndex = 26
        '
        'colIRSHARDOVTUTAR
        '
        Me.colIRSHARDOVTUTAR.Caption = "Döviz Tutarı"
        Me.colIRSHARDOVTUTAR.FieldName = "IRSHARDOVTUTAR"
        Me.colIRSHARDOVTUTAR.Name = "colIRSHARDOVTUTAR"
        Me.colIRSHARDOVTUTAR.Tag = "FIYAT"
        Me.colIRSHARDOVTUTAR.Visible = True
        Me.colIRSHARDOVTUTAR.VisibleIndex = 28
        '
        'colIRSHARDOVFIYAT
        '
        Me.colIRSHARDOVFIYAT.Caption = "Döviz Fiyatı"
        Me.colIRSHARDOVFIYAT.FieldName = "IRSHARDOVFIYAT"
        Me.colIRSHARDOVFIYAT.Name = "colIRSHARDOVFIYAT"
        Me.colIRSHARDOVFIYAT.Tag = "FIYAT"
        Me.colIRSHARDOVFIYAT.Visible = True
        Me.colIRSHARDOVFIYAT.VisibleIndex = 27
        '
        'colIRSHARDOVTUR
        '
        Me.colIRSHARDOVTUR.Caption = "Döviz Türü"
        Me.colIRSHARDOVTUR.FieldName = "IRSHARDOVTUR"
        Me.colIRSHARDOVTUR.Name = "colIRSHARDOVTUR"
        Me.colIRSHARDOVTUR.Visible = True
        Me.colIRSHARDOVTUR.VisibleIndex = 25
        '
        'colIRSHARTAR
        '
        Me.colIRSHARTAR.Caption = "Irsaliye Tarihi"
        Me.colIRSHARTAR.FieldName = "IRSHARTAR"
        Me.colIRSHARTAR.Name = "colIRSHARTAR"
        Me.colIRSHARTAR.Visible = True
        Me.colIRSHARTAR.VisibleIndex = 0
        Me.colIRSHARTAR.Width = 82
        '
        'colIRSHARIPTALFLAG
        '
        Me.colIRSHARIPTALFLAG.Caption = "İptal Mi ?"
        Me.colIRSHARIPTALFLAG.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.colIRSHARIPTALFLAG.FieldName = "IRSHARIPTALFLAG2"
        Me.colIRSHARIPTALFLAG.Name = "colIRSHARIPTALFLAG"
        Me.colIRSHARIPTALFLAG.Visible = True
        Me.colIRSHARIPTALFLAG.VisibleIndex = 2
        '
        'colIRSHARAMBALAJ
        '
        Me.colIRSHARAMBALAJ.Caption = "Ambalaj Türü"
        Me.colIRSHARAMBALAJ.FieldName = "IRSHARAMBALAJ"
        Me.colIRSHARAMBALAJ.Name = "colIRSHARAMBALAJ"
        Me.colIRSHARAMBALAJ.Visible = True
        Me.colIRSHARAMBALAJ.VisibleIndex = 15
        '
        'colIRSHARAMBALAJMIK
        '
        Me.colIRSHARAMBALAJMIK.Caption = "Ambalaj Miktarı"
        Me.colIRSHARAMBALAJMIK.FieldName = "IRSHARAMBALAJMIK"
        Me.colIRSHARAMBALAJMIK.Name = "colIRSHARAMBALAJMIK"
        Me.colIRSHARAMBALAJMIK.Visible = True
        Me.colIRSHARAMBALAJMIK.VisibleIndex = 16
        Me.colIRSHARAMBALAJMIK.Width = 107
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem9, True)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'FrmListIrsaliye
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1438, 740)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("FrmListIrsaliye.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "FrmListIrsaliye"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "İrsaliye Fiş Listesi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel1.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        Me.DockPanel1_Container.PerformLayout()
        CType(Me.lkIrsTip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtirsaliyeno2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtirsaliyeno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtozkod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtozkod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtozkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtunvan1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttarih2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttarih2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttarih1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttarih1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewIrsaliyeListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secPlasiyer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpKalemBilgi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKalemBilgi.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewIrsaliyeKalemListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
