Imports ObredexComponents
Imports DevExpress.XtraEditors

Partial Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents txtIrsFisHazNot As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisHazTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisKontTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisOnayTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisOnayKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisKontKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisHazKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents LabelControl129 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl130 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl131 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtAracPlaka As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl68 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl132 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl133 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl134 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl135 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl64 As DevExpress.XtraEditors.LabelControl
    Public WithEvents txtteslimatsekli As DevExpress.XtraEditors.LookUpEdit
    Public WithEvents txtNot As DevExpress.XtraEditors.MemoEdit
    Public WithEvents txtIrsFisDovKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisDovTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisDovTur As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisDovKur As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents LabelControl84 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISGENTOPLAM2DOV As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl86 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISKDVTUTARI2DOV As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl87 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISMALTOP2DOV As DevExpress.XtraEditors.TextEdit
    Public WithEvents IRSFISGENMASTOP2DOV As DevExpress.XtraEditors.TextEdit
    Public WithEvents IRSFISINDTOPDOV As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl79 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISGENTOPLAM2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl80 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl81 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISKDVTUTARI2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl82 As DevExpress.XtraEditors.LabelControl
    Public WithEvents IRSFISMALTOP2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents IRSFISGENMASTOP2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents IRSFISINDTOP As DevExpress.XtraEditors.TextEdit
    Public WithEvents LabelControl85 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl127 As DevExpress.XtraEditors.LabelControl
    Public WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarFaturaText As DevExpress.XtraBars.BarHeaderItem
    Friend WithEvents btnFaturalastir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tabDetayBilgi As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents UserDetayTan1 As ObredexComponents.userDetayTan
    Friend WithEvents txtIrsFisFatRefNo As DevExpress.XtraEditors.ButtonEdit
End Class
