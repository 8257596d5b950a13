<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmListIrsaliyeKalem
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmListIrsaliyeKalem))
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewKalemListesi = New DevExpress.XtraGrid.Views.Grid.GridView()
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
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colIRSHARTIPI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSTIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISCARUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISCARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISVADETAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISEVRAKNO1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIRSFISEVRAKNO2 = New DevExpress.XtraGrid.Columns.GridColumn()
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
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewKalemListesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bar2
        '
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem5, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem4, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Yeni"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ImageOptions.Image = CType(resources.GetObject("BarButtonItem5.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem5.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem5.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Düzenle"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.ImageOptions.Image = CType(resources.GetObject("BarButtonItem3.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem3.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem3.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Yenile"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Dışa Ver"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ImageOptions.Image = CType(resources.GetObject("BarButtonItem4.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem4.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem4.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Kapat"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.ImageOptions.Image = CType(resources.GetObject("BarButtonItem2.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem2.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Escape)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5})
        Me.BarManager1.MaxItemId = 5
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1489, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 634)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1489, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 601)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1489, 33)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 601)
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.GridControl2)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 33)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(1489, 601)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "İrsaliye Kalem Listesi"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(2, 2)
        Me.GridControl2.MainView = Me.GridViewKalemListesi
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl2.Size = New System.Drawing.Size(1485, 597)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewKalemListesi})
        '
        'GridViewKalemListesi
        '
        Me.GridViewKalemListesi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colIRSHARBARKOD, Me.colIRSHARKODTIP, Me.colIRSHARSTKKOD, Me.colIRSHARSTKCINS, Me.colIRSHARMIKTAR, Me.colIRSHARMIKTAR2, Me.colIRSHARMIKTAR3, Me.colIRSHARMIKTAR4, Me.colIRSHARMIKTAR5, Me.colIRSHARNETFIYAT, Me.colIRSHARFIYTIP, Me.colIRSHARTUTAR, Me.colIRSHARKDVYUZ, Me.colIRSHARNETTUTAR, Me.colIRSHARISKYUZ1, Me.colIRSHARISKYUZ2, Me.colIRSHARISKYUZ3, Me.colIRSHARISKYUZ4, Me.colIRSHARISKYUZ5, Me.colIRSHARDEPOKOD, Me.colIRSHARPARTINO, Me.colIRSHARBENZERKOD, Me.colIRSHAROZDESKOD, Me.colIRSHARMASMER, Me.colIRSHARACIKLAMA, Me.colIRSHARACIKLAMA1, Me.colIRSHARACIKLAMA2, Me.colIRSHARACIKLAMA3, Me.colIRSHAREKCHAR1, Me.colIRSHARKDVTUTAR, Me.colIRSHARKDVMATRAH, Me.colIRSHARGCFLAG, Me.colIRSHARIADE2, Me.colIRSHARTIPI, Me.colIRSTIP, Me.colIRSFISCARUNVAN, Me.colIRSFISCARKOD, Me.colIRSFISVADETAR, Me.colIRSFISEVRAKNO1, Me.colIRSFISEVRAKNO2, Me.colIRSHARMUHKOD, Me.colIRSHARDOVKOD, Me.colIRSHARDOVKUR, Me.colIRSHARDOVTUTAR, Me.colIRSHARDOVFIYAT, Me.colIRSHARDOVTUR, Me.colIRSHARTAR, Me.colIRSHARIPTALFLAG, Me.colIRSHARAMBALAJ, Me.colIRSHARAMBALAJMIK})
        Me.GridViewKalemListesi.GridControl = Me.GridControl2
        Me.GridViewKalemListesi.IndicatorWidth = 40
        Me.GridViewKalemListesi.Name = "GridViewKalemListesi"
        '
        'colIRSHARBARKOD
        '
        Me.colIRSHARBARKOD.Caption = "Barkod"
        Me.colIRSHARBARKOD.FieldName = "IRSHARBARKOD"
        Me.colIRSHARBARKOD.Name = "colIRSHARBARKOD"
        Me.colIRSHARBARKOD.Visible = True
        Me.colIRSHARBARKOD.VisibleIndex = 38
        Me.colIRSHARBARKOD.Width = 133
        '
        'colIRSHARKODTIP
        '
        Me.colIRSHARKODTIP.Caption = "Kod Tipi"
        Me.colIRSHARKODTIP.FieldName = "IRSHARKODTIP"
        Me.colIRSHARKODTIP.Name = "colIRSHARKODTIP"
        Me.colIRSHARKODTIP.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "IRSHARKODTIP", "{0:n0}")})
        Me.colIRSHARKODTIP.Visible = True
        Me.colIRSHARKODTIP.VisibleIndex = 10
        Me.colIRSHARKODTIP.Width = 92
        '
        'colIRSHARSTKKOD
        '
        Me.colIRSHARSTKKOD.Caption = "Ürün Kodu"
        Me.colIRSHARSTKKOD.FieldName = "IRSHARSTKKOD"
        Me.colIRSHARSTKKOD.Name = "colIRSHARSTKKOD"
        Me.colIRSHARSTKKOD.Visible = True
        Me.colIRSHARSTKKOD.VisibleIndex = 11
        Me.colIRSHARSTKKOD.Width = 111
        '
        'colIRSHARSTKCINS
        '
        Me.colIRSHARSTKCINS.Caption = "Ürün Cinsi"
        Me.colIRSHARSTKCINS.FieldName = "IRSHARSTKCINS"
        Me.colIRSHARSTKCINS.Name = "colIRSHARSTKCINS"
        Me.colIRSHARSTKCINS.Visible = True
        Me.colIRSHARSTKCINS.VisibleIndex = 12
        Me.colIRSHARSTKCINS.Width = 246
        '
        'colIRSHARMIKTAR
        '
        Me.colIRSHARMIKTAR.Caption = "Miktar"
        Me.colIRSHARMIKTAR.FieldName = "IRSHARMIKTAR"
        Me.colIRSHARMIKTAR.Name = "colIRSHARMIKTAR"
        Me.colIRSHARMIKTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARMIKTAR", "{0:n4}")})
        Me.colIRSHARMIKTAR.Visible = True
        Me.colIRSHARMIKTAR.VisibleIndex = 13
        '
        'colIRSHARMIKTAR2
        '
        Me.colIRSHARMIKTAR2.Caption = "Miktar 2"
        Me.colIRSHARMIKTAR2.FieldName = "IRSHARMIKTAR2"
        Me.colIRSHARMIKTAR2.Name = "colIRSHARMIKTAR2"
        Me.colIRSHARMIKTAR2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARMIKTAR2", "{0:n4}")})
        Me.colIRSHARMIKTAR2.Visible = True
        Me.colIRSHARMIKTAR2.VisibleIndex = 14
        '
        'colIRSHARMIKTAR3
        '
        Me.colIRSHARMIKTAR3.Caption = "Miktar 3"
        Me.colIRSHARMIKTAR3.FieldName = "IRSHARMIKTAR3"
        Me.colIRSHARMIKTAR3.Name = "colIRSHARMIKTAR3"
        Me.colIRSHARMIKTAR3.Visible = True
        Me.colIRSHARMIKTAR3.VisibleIndex = 15
        '
        'colIRSHARMIKTAR4
        '
        Me.colIRSHARMIKTAR4.Caption = "Miktar 4"
        Me.colIRSHARMIKTAR4.FieldName = "IRSHARMIKTAR4"
        Me.colIRSHARMIKTAR4.Name = "colIRSHARMIKTAR4"
        Me.colIRSHARMIKTAR4.Visible = True
        Me.colIRSHARMIKTAR4.VisibleIndex = 16
        '
        'colIRSHARMIKTAR5
        '
        Me.colIRSHARMIKTAR5.Caption = "Miktar 5"
        Me.colIRSHARMIKTAR5.FieldName = "IRSHARMIKTAR5"
        Me.colIRSHARMIKTAR5.Name = "colIRSHARMIKTAR5"
        Me.colIRSHARMIKTAR5.Visible = True
        Me.colIRSHARMIKTAR5.VisibleIndex = 17
        '
        'colIRSHARNETFIYAT
        '
        Me.colIRSHARNETFIYAT.Caption = "Net Fiyat"
        Me.colIRSHARNETFIYAT.FieldName = "IRSHARNETFIYAT"
        Me.colIRSHARNETFIYAT.Name = "colIRSHARNETFIYAT"
        Me.colIRSHARNETFIYAT.Tag = "FIYAT"
        Me.colIRSHARNETFIYAT.Visible = True
        Me.colIRSHARNETFIYAT.VisibleIndex = 23
        '
        'colIRSHARFIYTIP
        '
        Me.colIRSHARFIYTIP.Caption = "Fiyat"
        Me.colIRSHARFIYTIP.FieldName = "IRSHARFIYAT"
        Me.colIRSHARFIYTIP.Name = "colIRSHARFIYTIP"
        Me.colIRSHARFIYTIP.Tag = "FIYAT"
        Me.colIRSHARFIYTIP.Visible = True
        Me.colIRSHARFIYTIP.VisibleIndex = 18
        '
        'colIRSHARTUTAR
        '
        Me.colIRSHARTUTAR.Caption = "Tutar"
        Me.colIRSHARTUTAR.FieldName = "IRSHARTUTAR"
        Me.colIRSHARTUTAR.Name = "colIRSHARTUTAR"
        Me.colIRSHARTUTAR.Tag = "FIYAT"
        Me.colIRSHARTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARTUTAR", "{0:n2}")})
        Me.colIRSHARTUTAR.Visible = True
        Me.colIRSHARTUTAR.VisibleIndex = 19
        '
        'colIRSHARKDVYUZ
        '
        Me.colIRSHARKDVYUZ.Caption = "Kdv (%)"
        Me.colIRSHARKDVYUZ.FieldName = "IRSHARKDVYUZ"
        Me.colIRSHARKDVYUZ.Name = "colIRSHARKDVYUZ"
        Me.colIRSHARKDVYUZ.Tag = "FIYAT"
        Me.colIRSHARKDVYUZ.Visible = True
        Me.colIRSHARKDVYUZ.VisibleIndex = 20
        '
        'colIRSHARNETTUTAR
        '
        Me.colIRSHARNETTUTAR.Caption = "Net Tutar"
        Me.colIRSHARNETTUTAR.FieldName = "IRSHARNETTUTAR"
        Me.colIRSHARNETTUTAR.Name = "colIRSHARNETTUTAR"
        Me.colIRSHARNETTUTAR.Tag = "FIYAT"
        Me.colIRSHARNETTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARNETTUTAR", "{0:N2}")})
        Me.colIRSHARNETTUTAR.Visible = True
        Me.colIRSHARNETTUTAR.VisibleIndex = 24
        '
        'colIRSHARISKYUZ1
        '
        Me.colIRSHARISKYUZ1.Caption = "İsk. 1 (%)"
        Me.colIRSHARISKYUZ1.FieldName = "IRSHARISKYUZ1"
        Me.colIRSHARISKYUZ1.Name = "colIRSHARISKYUZ1"
        Me.colIRSHARISKYUZ1.Tag = "FIYAT"
        Me.colIRSHARISKYUZ1.Visible = True
        Me.colIRSHARISKYUZ1.VisibleIndex = 27
        '
        'colIRSHARISKYUZ2
        '
        Me.colIRSHARISKYUZ2.Caption = "İsk. 2 (%)"
        Me.colIRSHARISKYUZ2.FieldName = "IRSHARISKYUZ2"
        Me.colIRSHARISKYUZ2.Name = "colIRSHARISKYUZ2"
        Me.colIRSHARISKYUZ2.Tag = "FIYAT"
        Me.colIRSHARISKYUZ2.Visible = True
        Me.colIRSHARISKYUZ2.VisibleIndex = 28
        '
        'colIRSHARISKYUZ3
        '
        Me.colIRSHARISKYUZ3.Caption = "İsk. 3 (%)"
        Me.colIRSHARISKYUZ3.FieldName = "IRSHARISKYUZ3"
        Me.colIRSHARISKYUZ3.Name = "colIRSHARISKYUZ3"
        Me.colIRSHARISKYUZ3.Tag = "FIYAT"
        Me.colIRSHARISKYUZ3.Visible = True
        Me.colIRSHARISKYUZ3.VisibleIndex = 29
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
        Me.colIRSHARDEPOKOD.VisibleIndex = 36
        '
        'colIRSHARPARTINO
        '
        Me.colIRSHARPARTINO.Caption = "Parti No"
        Me.colIRSHARPARTINO.FieldName = "IRSHARPARTINO"
        Me.colIRSHARPARTINO.Name = "colIRSHARPARTINO"
        Me.colIRSHARPARTINO.Visible = True
        Me.colIRSHARPARTINO.VisibleIndex = 37
        '
        'colIRSHARBENZERKOD
        '
        Me.colIRSHARBENZERKOD.Caption = "Benzer Kod"
        Me.colIRSHARBENZERKOD.FieldName = "IRSHARBENZERKOD"
        Me.colIRSHARBENZERKOD.Name = "colIRSHARBENZERKOD"
        Me.colIRSHARBENZERKOD.Visible = True
        Me.colIRSHARBENZERKOD.VisibleIndex = 39
        '
        'colIRSHAROZDESKOD
        '
        Me.colIRSHAROZDESKOD.Caption = "Özdeş Kod"
        Me.colIRSHAROZDESKOD.FieldName = "IRSHAROZDESKOD"
        Me.colIRSHAROZDESKOD.Name = "colIRSHAROZDESKOD"
        Me.colIRSHAROZDESKOD.Visible = True
        Me.colIRSHAROZDESKOD.VisibleIndex = 40
        '
        'colIRSHARMASMER
        '
        Me.colIRSHARMASMER.Caption = "Masraf Merkezi"
        Me.colIRSHARMASMER.FieldName = "IRSHARMASMER"
        Me.colIRSHARMASMER.Name = "colIRSHARMASMER"
        Me.colIRSHARMASMER.Visible = True
        Me.colIRSHARMASMER.VisibleIndex = 41
        '
        'colIRSHARACIKLAMA
        '
        Me.colIRSHARACIKLAMA.Caption = "Açıklama"
        Me.colIRSHARACIKLAMA.FieldName = "IRSHARACIKLAMA"
        Me.colIRSHARACIKLAMA.Name = "colIRSHARACIKLAMA"
        Me.colIRSHARACIKLAMA.Visible = True
        Me.colIRSHARACIKLAMA.VisibleIndex = 42
        '
        'colIRSHARACIKLAMA1
        '
        Me.colIRSHARACIKLAMA1.Caption = "Açıklama 1"
        Me.colIRSHARACIKLAMA1.FieldName = "IRSHARACIKLAMA1"
        Me.colIRSHARACIKLAMA1.Name = "colIRSHARACIKLAMA1"
        Me.colIRSHARACIKLAMA1.Visible = True
        Me.colIRSHARACIKLAMA1.VisibleIndex = 43
        '
        'colIRSHARACIKLAMA2
        '
        Me.colIRSHARACIKLAMA2.Caption = "Açıklama 2"
        Me.colIRSHARACIKLAMA2.FieldName = "IRSHARACIKLAMA2"
        Me.colIRSHARACIKLAMA2.Name = "colIRSHARACIKLAMA2"
        Me.colIRSHARACIKLAMA2.Visible = True
        Me.colIRSHARACIKLAMA2.VisibleIndex = 44
        '
        'colIRSHARACIKLAMA3
        '
        Me.colIRSHARACIKLAMA3.Caption = "Açıklama 3"
        Me.colIRSHARACIKLAMA3.FieldName = "IRSHARACIKLAMA3"
        Me.colIRSHARACIKLAMA3.Name = "colIRSHARACIKLAMA3"
        Me.colIRSHARACIKLAMA3.Visible = True
        Me.colIRSHARACIKLAMA3.VisibleIndex = 45
        '
        'colIRSHAREKCHAR1
        '
        Me.colIRSHAREKCHAR1.Caption = "Tevkifat Kodu"
        Me.colIRSHAREKCHAR1.FieldName = "IRSHAREKCHAR1"
        Me.colIRSHAREKCHAR1.Name = "colIRSHAREKCHAR1"
        Me.colIRSHAREKCHAR1.Visible = True
        Me.colIRSHAREKCHAR1.VisibleIndex = 46
        '
        'colIRSHARKDVTUTAR
        '
        Me.colIRSHARKDVTUTAR.Caption = "Kdv Tutarı"
        Me.colIRSHARKDVTUTAR.FieldName = "IRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.Name = "colIRSHARKDVTUTAR"
        Me.colIRSHARKDVTUTAR.Tag = "FIYAT"
        Me.colIRSHARKDVTUTAR.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARKDVTUTAR", "{0:n2}")})
        Me.colIRSHARKDVTUTAR.Visible = True
        Me.colIRSHARKDVTUTAR.VisibleIndex = 25
        '
        'colIRSHARKDVMATRAH
        '
        Me.colIRSHARKDVMATRAH.Caption = "Kdv Matrahı"
        Me.colIRSHARKDVMATRAH.FieldName = "IRSHARKDVMATRAH"
        Me.colIRSHARKDVMATRAH.Name = "colIRSHARKDVMATRAH"
        Me.colIRSHARKDVMATRAH.Tag = "FIYAT"
        Me.colIRSHARKDVMATRAH.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "IRSHARKDVMATRAH", "{0:n2}")})
        Me.colIRSHARKDVMATRAH.Visible = True
        Me.colIRSHARKDVMATRAH.VisibleIndex = 26
        '
        'colIRSHARGCFLAG
        '
        Me.colIRSHARGCFLAG.Caption = "Alış / Satış"
        Me.colIRSHARGCFLAG.FieldName = "IRSHARGCFLAG"
        Me.colIRSHARGCFLAG.Name = "colIRSHARGCFLAG"
        Me.colIRSHARGCFLAG.Visible = True
        Me.colIRSHARGCFLAG.VisibleIndex = 47
        '
        'colIRSHARIADE2
        '
        Me.colIRSHARIADE2.Caption = "Iade Mi ?"
        Me.colIRSHARIADE2.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colIRSHARIADE2.FieldName = "IRSHARIADE2"
        Me.colIRSHARIADE2.Name = "colIRSHARIADE2"
        Me.colIRSHARIADE2.Visible = True
        Me.colIRSHARIADE2.VisibleIndex = 9
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'colIRSHARTIPI
        '
        Me.colIRSHARTIPI.Caption = "Fiş Tipi"
        Me.colIRSHARTIPI.FieldName = "IRSHARTIPI"
        Me.colIRSHARTIPI.Name = "colIRSHARTIPI"
        Me.colIRSHARTIPI.Visible = True
        Me.colIRSHARTIPI.VisibleIndex = 4
        '
        'colIRSTIP
        '
        Me.colIRSTIP.Caption = "Fiş Cinsi"
        Me.colIRSTIP.FieldName = "IRSTIP"
        Me.colIRSTIP.Name = "colIRSTIP"
        Me.colIRSTIP.Visible = True
        Me.colIRSTIP.VisibleIndex = 5
        '
        'colIRSFISCARUNVAN
        '
        Me.colIRSFISCARUNVAN.Caption = "Cari Ünvan"
        Me.colIRSFISCARUNVAN.FieldName = "IRSFISCARUNVAN"
        Me.colIRSFISCARUNVAN.Name = "colIRSFISCARUNVAN"
        Me.colIRSFISCARUNVAN.Visible = True
        Me.colIRSFISCARUNVAN.VisibleIndex = 2
        '
        'colIRSFISCARKOD
        '
        Me.colIRSFISCARKOD.Caption = "Cari Kod"
        Me.colIRSFISCARKOD.FieldName = "IRSFISCARKOD"
        Me.colIRSFISCARKOD.Name = "colIRSFISCARKOD"
        Me.colIRSFISCARKOD.Visible = True
        Me.colIRSFISCARKOD.VisibleIndex = 1
        '
        'colIRSFISVADETAR
        '
        Me.colIRSFISVADETAR.Caption = "Vade Tarihi"
        Me.colIRSFISVADETAR.FieldName = "IRSFISVADETAR"
        Me.colIRSFISVADETAR.Name = "colIRSFISVADETAR"
        Me.colIRSFISVADETAR.Visible = True
        Me.colIRSFISVADETAR.VisibleIndex = 3
        '
        'colIRSFISEVRAKNO1
        '
        Me.colIRSFISEVRAKNO1.Caption = "İrsaliye No"
        Me.colIRSFISEVRAKNO1.FieldName = "IRSFISEVRAKNO1"
        Me.colIRSFISEVRAKNO1.Name = "colIRSFISEVRAKNO1"
        Me.colIRSFISEVRAKNO1.Visible = True
        Me.colIRSFISEVRAKNO1.VisibleIndex = 6
        '
        'colIRSFISEVRAKNO2
        '
        Me.colIRSFISEVRAKNO2.Caption = "Bilgi İşlem No"
        Me.colIRSFISEVRAKNO2.FieldName = "IRSFISEVRAKNO2"
        Me.colIRSFISEVRAKNO2.Name = "colIRSFISEVRAKNO2"
        Me.colIRSFISEVRAKNO2.Visible = True
        Me.colIRSFISEVRAKNO2.VisibleIndex = 7
        '
        'colIRSHARMUHKOD
        '
        Me.colIRSHARMUHKOD.Caption = "Muhasebe Kodu"
        Me.colIRSHARMUHKOD.FieldName = "IRSHARMUHKOD"
        Me.colIRSHARMUHKOD.Name = "colIRSHARMUHKOD"
        Me.colIRSHARMUHKOD.Visible = True
        Me.colIRSHARMUHKOD.VisibleIndex = 35
        '
        'colIRSHARDOVKOD
        '
        Me.colIRSHARDOVKOD.Caption = "Döviz Kodu"
        Me.colIRSHARDOVKOD.FieldName = "IRSHARDOVKOD"
        Me.colIRSHARDOVKOD.Name = "colIRSHARDOVKOD"
        Me.colIRSHARDOVKOD.Visible = True
        Me.colIRSHARDOVKOD.VisibleIndex = 30
        '
        'colIRSHARDOVKUR
        '
        Me.colIRSHARDOVKUR.Caption = "Döviz Kuru"
        Me.colIRSHARDOVKUR.FieldName = "IRSHARDOVKUR"
        Me.colIRSHARDOVKUR.Name = "colIRSHARDOVKUR"
        Me.colIRSHARDOVKUR.Visible = True
        Me.colIRSHARDOVKUR.VisibleIndex = 32
        '
        'colIRSHARDOVTUTAR
        '
        Me.colIRSHARDOVTUTAR.Caption = "Döviz Tutarı"
        Me.colIRSHARDOVTUTAR.FieldName = "IRSHARDOVTUTAR"
        Me.colIRSHARDOVTUTAR.Name = "colIRSHARDOVTUTAR"
        Me.colIRSHARDOVTUTAR.Tag = "FIYAT"
        Me.colIRSHARDOVTUTAR.Visible = True
        Me.colIRSHARDOVTUTAR.VisibleIndex = 34
        '
        'colIRSHARDOVFIYAT
        '
        Me.colIRSHARDOVFIYAT.Caption = "Döviz Fiyatı"
        Me.colIRSHARDOVFIYAT.FieldName = "IRSHARDOVFIYAT"
        Me.colIRSHARDOVFIYAT.Name = "colIRSHARDOVFIYAT"
        Me.colIRSHARDOVFIYAT.Tag = "FIYAT"
        Me.colIRSHARDOVFIYAT.Visible = True
        Me.colIRSHARDOVFIYAT.VisibleIndex = 33
        '
        'colIRSHARDOVTUR
        '
        Me.colIRSHARDOVTUR.Caption = "Döviz Türü"
        Me.colIRSHARDOVTUR.FieldName = "IRSHARDOVTUR"
        Me.colIRSHARDOVTUR.Name = "colIRSHARDOVTUR"
        Me.colIRSHARDOVTUR.Visible = True
        Me.colIRSHARDOVTUR.VisibleIndex = 31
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
        Me.colIRSHARIPTALFLAG.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colIRSHARIPTALFLAG.FieldName = "IRSHARIPTALFLAG2"
        Me.colIRSHARIPTALFLAG.Name = "colIRSHARIPTALFLAG"
        Me.colIRSHARIPTALFLAG.Visible = True
        Me.colIRSHARIPTALFLAG.VisibleIndex = 8
        '
        'colIRSHARAMBALAJ
        '
        Me.colIRSHARAMBALAJ.Caption = "Ambalaj Türü"
        Me.colIRSHARAMBALAJ.FieldName = "IRSHARAMBALAJ"
        Me.colIRSHARAMBALAJ.Name = "colIRSHARAMBALAJ"
        Me.colIRSHARAMBALAJ.Visible = True
        Me.colIRSHARAMBALAJ.VisibleIndex = 21
        '
        'colIRSHARAMBALAJMIK
        '
        Me.colIRSHARAMBALAJMIK.Caption = "Ambalaj Miktarı"
        Me.colIRSHARAMBALAJMIK.DisplayFormat.FormatString = "n2"
        Me.colIRSHARAMBALAJMIK.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colIRSHARAMBALAJMIK.FieldName = "IRSHARAMBALAJMIK"
        Me.colIRSHARAMBALAJMIK.Name = "colIRSHARAMBALAJMIK"
        Me.colIRSHARAMBALAJMIK.Visible = True
        Me.colIRSHARAMBALAJMIK.VisibleIndex = 22
        Me.colIRSHARAMBALAJMIK.Width = 107
        '
        'FrmListIrsaliyeKalem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1489, 634)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Image = CType(resources.GetObject("FrmListIrsaliyeKalem.IconOptions.Image"), System.Drawing.Image)
        Me.Name = "FrmListIrsaliyeKalem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "İrsaliye Kalem Listesi"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewKalemListesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Public WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridViewKalemListesi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colIRSHARBARKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARKODTIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARSTKKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARSTKCINS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMIKTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMIKTAR2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMIKTAR3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMIKTAR4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMIKTAR5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARNETFIYAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARFIYTIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARTUTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARKDVYUZ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARNETTUTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARISKYUZ1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARISKYUZ2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARISKYUZ3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARISKYUZ4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARISKYUZ5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDEPOKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARPARTINO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARBENZERKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHAROZDESKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMASMER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARACIKLAMA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARACIKLAMA1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARACIKLAMA2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARACIKLAMA3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHAREKCHAR1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARKDVTUTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARKDVMATRAH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARGCFLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARIADE2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colIRSHARTIPI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSTIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSFISCARUNVAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSFISCARKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSFISVADETAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSFISEVRAKNO1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSFISEVRAKNO2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARMUHKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDOVKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDOVKUR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDOVTUTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDOVFIYAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARDOVTUR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARIPTALFLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJMIK As DevExpress.XtraGrid.Columns.GridColumn
End Class
