Imports DevExpress.XtraEditors

Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem40 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem41 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem42 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem43 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem44 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem47 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem48 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem49 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup9 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup10 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem52 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup11 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem54 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup12 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem57 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem58 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup13 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem60 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem59 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem61 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colIRSHARKDVMATRAH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHAROZDESKOD4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARTOPOTV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnKaydetYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarHeaderItem1 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents btnYeniCariKarti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStokDetay As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSeciliCariKarti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents secbirim As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarHeaderItem2 As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents btnYeniStokKarti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnYeni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl1 As LabelControl
    Friend WithEvents IRSFISKAYONC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As LabelControl
    Friend WithEvents IRSFISSTKFISFLAG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As LabelControl
    Friend WithEvents IRSFISSTKTIPI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As LabelControl
    Friend WithEvents IRSFISEVRAKTIPI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As LabelControl
    Friend WithEvents IRSFISFATTIPI As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As LabelControl
    Friend WithEvents txtIrsFisStkRefNo As ButtonEdit
    Friend WithEvents txtIrsFisKaynak As LookUpEdit
    Friend WithEvents tabIndirimler As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtIskontoTutar As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents txtIskontoYuzde As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents colIRSHARDIGERIND As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IRSHARTOPLAMIND As DevExpress.XtraGrid.Columns.GridColumn
End Class
