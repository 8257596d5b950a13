' Sets up a document-entry form whose line items sit in GridViewIrsaliyeKalem. The constructor
' configures the grid, fills the source lookup from a fixed table, and loads lookups and per-user
' defaults through SabitleriGetir. It also sets numeric precision on the item columns and shows or
' hides the btnFaturalastir and BarFaturaText bar items from the module config. On Load the form
' focuses txtIrsFisCarKod, applies the permission check to tabCari and finishes grid setup. The
' button editors open picker dialogs and copy the first chosen record's code back into their
' field.
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports ObredexForms
Imports ObredexStokForms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Editors

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Private indicatorIcon As Boolean = True
    Public bekle As Boolean = False
    Public YanBekle As Boolean = True

    '_______________________________Buton-Kısıtlamaları___________________________________
    Private Msg As New Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' A connection of the form's own, built from the shared command's connection string.
    ''' SabitleriGetir opens and closes it around its queries, separately from Islemler.Command.
    ''' </summary>
    Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private Gib As Boolean = False
    Private Adrbekle As Boolean = False

    ''' <summary>
    ''' Permission checker built from the logged-in user's permission code and the shared command.
    ''' YetkiKontrol asks it whether tabCari may be shown.
    ''' </summary>
    Private Yetki As New ObredexCommon.Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)

    Public WithEvents txtIrsFisMasMer As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisPartiKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisSatKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisAnaDepo As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtGonderimSekli As DevExpress.XtraEditors.LookUpEdit
    Public WithEvents txtIrsFisEFatFlag As DevExpress.XtraEditors.LookUpEdit
    Public WithEvents txtIrsFisCarKod As DevExpress.XtraEditors.ButtonEdit

    Sub New()
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        ' Grid settings are applied right after InitializeComponent, because the view only exists
        ' once the designer code has run.
        Dim GridKullanımı As New Obredex.Views.Grid(GridViewIrsaliyeKalem)
        GridKullanımı.EditSettings()

        'KAYNAK
        Dim dts As New DataTable() 'Kaynak için ihtiyaç duyulacak DT yapısı
        ' The lookup stores the integer id and shows the text. For example, choosing "17-Sipariş"
        ' puts 17 into the editor's value. The ids are not consecutive: 1 to 7, then 17, 38 and
        ' 39.
        dts.Columns.Add("id", GetType(Integer))
        dts.Columns.Add("name", GetType(String))
        dts.Rows.Add(1, "1-Stok")
        dts.Rows.Add(2, "2-Cari")
        dts.Rows.Add(3, "3-Fatura")
        dts.Rows.Add(4, "4-Muhasebe")
        dts.Rows.Add(5, "5-Çek/Senet")
        dts.Rows.Add(6, "6-İrsaliye")
        dts.Rows.Add(7, "7-Üretim")
        dts.Rows.Add(17, "17-Sipariş")
        dts.Rows.Add(38, "38-Kasa")
        dts.Rows.Add(39, "39-Banka")
        'KAYNAK
        txtIrsFisKaynak.Properties.DataSource = dts
        txtIrsFisKaynak.Properties.DisplayMember = "name"
        txtIrsFisKaynak.Properties.ValueMember = "id"

        Dim TeslimatTipi As New Obredex.Data.TTech.Repository.TeslimatTip(Islemler.Command, txtteslimatsekli)

        ' Runs in the constructor, so lookups and per-user defaults are filled before Load fires
        ' and before the user sees the form.
        SabitleriGetir()

        'GridView Ana Kasım Kısıtlar
        Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        ' Each HaneBoy.Column call gives a grid column the digit setting of one Islemler.HaneBoy
        ' category, with no editor button. Quantity columns use Miktar, currency columns use
        ' DovizTutar, DovizFiyat or DovizKur, and price and amount columns use Fiyat or Tutar.
        Obredex.Editors.HaneBoy.Column(colIRSHARAMBALAJMIK, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR2, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR3, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR4, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR5, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)

        Obredex.Editors.HaneBoy.Column(colDovTutar, Islemler.HaneBoy.DovizTutar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARDOVFIYAT, Islemler.HaneBoy.DovizFiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colDovKur, Islemler.HaneBoy.DovizKur, Obredex.Editors.HaneBoy.ButtonType.None)

        Obredex.Editors.HaneBoy.Column(colIRSHARDOVKUR, Islemler.HaneBoy.DovizKur, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARDOVTUTAR, Islemler.HaneBoy.DovizTutar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARDOVFIYAT, Islemler.HaneBoy.DovizFiyat, Obredex.Editors.HaneBoy.ButtonType.None)

        Obredex.Editors.HaneBoy.Column(colIRSHARFIYAT, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARNETFIYAT, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARTUTAR, Islemler.HaneBoy.Tutar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARNETTUTAR, Islemler.HaneBoy.Tutar, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARISKYUZ1, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARISKYUZ2, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARISKYUZ3, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARISKYUZ4, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHARISKYUZ5, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHAREBTEN, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHAREBTBOY, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHAREBTAGR, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHAREBTHCM, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
        Obredex.Editors.HaneBoy.Column(colIRSHAREBTYUK, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)

        ' The module flag on the first config entry controls both bar items together. When false,
        ' they are hidden from the toolbar and from the search menu.
        If Islemler.Config(0).MdlFatura = True Then
            btnFaturalastir.Visibility = BarItemVisibility.Always
            BarFaturaText.Visibility = BarItemVisibility.Always
            btnFaturalastir.VisibleInSearchMenu = True
            BarFaturaText.VisibleInSearchMenu = True
        Else
            btnFaturalastir.Visibility = BarItemVisibility.Never
            BarFaturaText.Visibility = BarItemVisibility.Never
            btnFaturalastir.VisibleInSearchMenu = False
            BarFaturaText.VisibleInSearchMenu = False
        End If
    End Sub

#Region "Form Load / Form Closing"
    Private Sub FrmIrsaliye_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The focus call comes before the permission check and grid setup. Any failure in
            ' these steps is reported through Msg.Hata, and the form still opens.
            txtIrsFisCarKod.Focus()
            YetkiKontrol()

            Dim Gridkullanımı As New Obredex.Views.Grid(GridViewIrsaliyeKalem)

            ' Two separate Grid wrappers act on the same view, one setting the indicator and the
            ' other applying the list settings. Both use the argument 50.
            Gridkullanımı.Indicator(50)

            Dim GridkullanımıVeriAyar As New Obredex.Views.Grid(GridViewIrsaliyeKalem)
            GridkullanımıVeriAyar.VeriListeAyar(50)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub YetkiKontrol()
        Try
            ' tabCari is visible only when the permission call returns True. Any other result, or
            ' an exception, leaves the page hidden or unchanged.
            If Yetki.Cari(Obredex.Yetki.Cari.CariTicari, False) = True Then
                tabCari.PageVisible = True
            Else
                tabCari.PageVisible = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Sub SabitleriGetir()
        Try
            ' Closing first lets SabitleriGetir run even if the connection was left open, since
            ' Open on an already open connection throws.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            ' Each row's display text joins the item number and code, so item 3 with code X shows
            ' "3-X". The number is the stored value.
            Dim com As New SqlCommand With {
            .Connection = Baglan,
            .CommandText = "SELECT BASITEMNO,CAST(BASITEMNO AS VARCHAR) +'-'+ BASKOD AS  BASKOD FROM BASLIKTAN WHERE BASMODUL=2 AND BASKONU=41 ORDER BY BASITEMNO"
        }
            com.ExecuteNonQuery()
            Dim da As New SqlDataAdapter(com)
            Dim dt As New DataTable
            da.Fill(dt)
            ' Both the shipping-address and billing-address lookups are bound to the same
            ' DataTable. They share rows but keep separate selected values.
            txtSevkAdresNo.Properties.ValueMember = "BASITEMNO"
            txtSevkAdresNo.Properties.DisplayMember = "BASKOD"
            txtSevkAdresNo.Properties.DataSource = dt

            txtFatAdresNo.Properties.ValueMember = "BASITEMNO"
            txtFatAdresNo.Properties.DisplayMember = "BASKOD"
            txtFatAdresNo.Properties.DataSource = dt

            ' One row of scalar subqueries fetches the user's saved defaults, each wrapped in
            ' ISNULL so a missing setting returns '' or 0 instead of NULL. The column aliased
            ' KDVKISNO actually holds the rate KDVKISORAN, looked up by the number saved in
            ' SABITLER. If either the setting or the rate row is missing, it falls back to 0.
            com.CommandText = "SELECT ISNULL((SELECT KDVKISORAN FROM " + Islemler.MasterName + "..KDVKISIM WHERE KDVKISNO=CAST(ISNULL((SELECT SABITDBL FROM SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=6 AND SABITKONU=1001),0) AS INT)),0)  AS KDVKISNO,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1013),'')AS MASMER,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1009),'')AS SATKOD,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1010),'')AS HAZKOD,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1011),'')AS KONTKOD,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1012),'')AS ONAYKOD,
        ISNULL((select SABITSTR from SABITLER WITH(NOLOCK) WHERE SABITKULKOD=@KULKOD AND SABITMODUL=15 AND SABITKONU=1026),'')AS ISYERI,
        ISNULL((SELECT  BASKOD  from BASLIKTAN WITH(NOLOCK) WHERE BASMODUL=6 AND BASKONU=21 AND BASITEMNO=1),'Fiş Ö.K.1') BASOZKOD1,
        ISNULL((SELECT  BASKOD  from BASLIKTAN WITH(NOLOCK) WHERE BASMODUL=6 AND BASKONU=21 AND BASITEMNO=2),'Fiş Ö.K.2') BASOZKOD2,
        ISNULL((SELECT  BASKOD  from BASLIKTAN WITH(NOLOCK) WHERE BASMODUL=6 AND BASKONU=21 AND BASITEMNO=3),'Fiş Ö.K.3') BASOZKOD3"
            ' A null user code becomes an empty string, so the parameter always carries a value
            ' when the query runs.
            com.Parameters.Add("@KULKOD", SqlDbType.VarChar, 40).Value = If(Islemler.KulKod, String.Empty)

            Dim rd As SqlDataReader = com.ExecuteReader()
            If rd.Read() Then

                txtIrsFisMasMer.Text = rd("MASMER").ToString().Trim()
                txtIrsFisSatKod.Text = rd("SATKOD").ToString().Trim()
                txtIrsFisHazKod.Text = rd("HAZKOD").ToString().Trim()
                txtIrsFisKontKod.Text = rd("KONTKOD").ToString().Trim()
                txtIrsFisOnayKod.Text = rd("ONAYKOD").ToString().Trim()
                ' The rate string is converted to Decimal and formatted with "N0", so 18.00 shows
                ' as "18". Any fraction is rounded away in the display.
                txtIrsFisKdvOrani.Text = CDec(rd("KDVKISNO").ToString().Trim()).ToString("N0")
                rd.Close()
            End If
            ' The same command is reused for the unit list. The @KULKOD parameter stays attached
            ' but is not referenced by this query.
            com.CommandText = "SELECT STKBIRIMKOD FROM STKBIRIM WITH(NOLOCK) ORDER BY STKBIRIMKOD"
            Dim da2 As SqlDataAdapter = New SqlDataAdapter(com)
            Dim dt2 As DataTable = New DataTable()
            da2.Fill(dt2)

            ' Each unit code is trimmed and appended to secbirim in ascending code order.
            For i As Integer = 0 To dt2.Rows.Count - 1
                secbirim.Items.Add(dt2.Rows(i)(0).ToString().Trim())
            Next

            If Baglan.State = ConnectionState.Open Then Baglan.Close()


            ' The item-type column gets its editor replaced after the grid is built, so the grid
            ' uses this repository item and not the designer's editor.
            colIRSHARKODTIP.ColumnEdit = New Obredex.Data.Eta.Repository.KodTipGrid
            BaslikGetir()
            ' These helper objects are not kept. Their effect on txtIrsFisEFatFlag and
            ' txtGonderimSekli comes from construction alone.
            Dim irsaliyetipi As New Obredex.Data.Eta.Repository.IrsaliyeTipi(txtIrsFisEFatFlag)
            Dim gondersekli As New Obredex.Data.Eta.Repository.GonderiSekliTipi(txtGonderimSekli)

        Catch ex As Exception
            ' On failure the connection is closed before the error is shown, so the next call
            ' starts from a closed state.
            If Baglan.State <> ConnectionState.Closed Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Sub BaslikGetir()
        Try
            ' The three label captions come from the module's title configuration, queried through
            ' the shared command. The Saha1 to Saha3 fields map in order to lblozkod1 to
            ' lblozkod3.
            Dim config As New Obredex.Data.Eta.Titles(Islemler.Command, Moduller.Irsaliye)
            Dim conf As Obredex.Data.Eta.Titles.IResult = config.Islem(Obredex.Data.Eta.Titles.Type.Baslik)
            lblozkod1.Text = conf.Saha1
            lblozkod2.Text = conf.Saha2
            lblozkod3.Text = conf.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


#End Region
    Private Sub btnKapat_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

#Region "Buttonedit Button tıklama Olayları"
    Private Sub txtIrsFisAnaDepo_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisAnaDepo.ButtonClick
        Try
            ' Button 0 opens the warehouse picker. Button 1 passes the editor itself to Degistir.
            ' Other button indexes do nothing.
            If e.Button.Index = 0 Then
                Dim lstdepo As New FrmListDepo
                ' The field changes only when the dialog returns OK, and then it takes the first
                ' selected row's trimmed code.
                If lstdepo.ShowDialog() = DialogResult.OK Then txtIrsFisAnaDepo.Text = lstdepo.Result(0).DepKod.Trim()
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub txtIrsFisSatKod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisSatKod.ButtonClick
        Try
            Dim lstsatici As New FrmListSatici
            If lstsatici.ShowDialog() = DialogResult.OK Then txtIrsFisSatKod.Text = lstsatici.Result(0).SatKod.Trim
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub txtirsfispartikod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisPartiKod.ButtonClick
        Try
            ' The picker is created with True, and the first result is converted with ToString
            ' before trimming, unlike the other pickers, which read a named code field.
            Dim lstparti As New FrmListParti(True)
            If lstparti.ShowDialog() = DialogResult.OK Then
                txtIrsFisPartiKod.Text = lstparti.Result(0).ToString.Trim
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtirsfismasmer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisMasMer.ButtonClick
        Try
            Dim listemasmer As New FrmListMasMer
            ' As with the other pickers, cancelling the dialog leaves the existing text in place.
            If listemasmer.ShowDialog() = DialogResult.OK Then txtIrsFisMasMer.Text = listemasmer.Result(0).MasMerKod.Trim()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
#End Region


End Class
