' Loads and filters IRSFIS records for a partial form class, showing them in GridControl1. The
' constructors set FormDialog, Flag and FaturalastirmaTipi, and the second one also fills
' lkIrsTip. The Load event then configures both grids, runs the opening list and applies captions,
' the plasiyer list and permission-based column visibility. The three list methods share
' IrsFisSecimi, the Flag-based direction filter and the Baglan connection, which each one closes,
' reopens and closes again around its query. Acilislistele and Kisitlistele query only when
' FaturalastirmaTipi is Normal, and Toplulistele builds its query only when it is not, so the
' constructor chosen decides which list can fill the grid.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports ObredexCommon
Imports DevExpress.Utils.Menu
Imports ObredexCariForms.ObredexCariForms
Imports DevExpress.Data.Mask
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.BankaIslem
Imports DevExpress.XtraGrid.Views.Layout.ViewInfo
Imports ObredexForms.ObredexForms.CariKisit
Imports ObredexStokForms.ObredexStokForms
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports ObredexCariForms
Imports ObredexCariForms.ObredexCariForms.CariGrup
Imports System.Drawing.Printing
Imports ObredexCommon.Obredex.SifreIslem

Imports DevExpress.XtraGrid.Views.Layout
Imports ObredexForms.ObredexForms

Imports ObredexFaturaForms.ObredexFaturaForms
Imports ObredexFaturaForms
Imports ObredexComponents
Imports DevExpress.XtraGrid.Views.BandedGrid.Handler
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports ObredexCommon.Obredex.Data
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraBars.ToolbarForm
Imports DevExpress.XtraLayout


Partial Public Class FrmListIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets only the dialog mode and direction flag, leaving FaturalastirmaTipi as it already is
    ''' and lkIrsTip without a data source, so the type filter can never be chosen in this form.
    ''' </summary>
    Public Sub New(ByVal _FormDialog As Boolean, ByVal gcFlag As Gc) 'Default Kayıt
        ' Bu çağrı tasarımcı tarafından gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra başlangıç bildirimlerini ekleyin.
        FormDialog = _FormDialog
        Flag = gcFlag
    End Sub
    ''' <summary>
    ''' In Fatura and TopluFatura modes this changes the title, shows the matching invoicing button
    ''' and hides btnYeni; in Normal mode the designer's title and buttons stay. It then loads every
    ''' IRSFISTIP row into lkIrsTip.
    ''' </summary>
    Public Sub New(ByVal _FormDialog As Boolean, ByVal gcFlag As Gc, ByVal _FaturalastirmaTipi As IrsFatura) 'Default Kayıt
        ' Bu çağrı tasarımcı tarafından gereklidir.
        InitializeComponent()
        ' InitializeComponent() çağrısından sonra başlangıç bildirimlerini ekleyin.
        Try
            FormDialog = _FormDialog
            Flag = gcFlag
            FaturalastirmaTipi = _FaturalastirmaTipi
            If FaturalastirmaTipi = IrsFatura.Fatura Then
                Me.Text = "İrsaliye Faturalaştırma"
                BtnFaturalandir.Visibility = BarItemVisibility.Always
                btnYeni.Visibility = BarItemVisibility.Never
            End If
            If FaturalastirmaTipi = IrsFatura.TopluFatura Then
                Me.Text = "İrsaliye Toplu Faturalaştırma"
                BtnTopluFaturalandir.Visibility = BarItemVisibility.Always
                btnYeni.Visibility = BarItemVisibility.Never
            End If
            ' The shared connection is closed first because calling Open on a connection that is
            ' already open throws.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmds As New SqlCommand
            cmds.Connection = Baglan
            cmds.CommandText = "select IRSFTNO,IRSFTACIKLAMA  from IRSFISTIP"
            cmds.ExecuteNonQuery()
            Dim adaps As New SqlDataAdapter(cmds)
            Dim dtables As New DataTable
            adaps.Fill(dtables)
            ' The lookup's EditValue becomes an IRSFTNO while IRSFTACIKLAMA is displayed; the
            ' filtered lists compare IRSFISTIPI with that EditValue.
            lkIrsTip.Properties.ValueMember = "IRSFTNO"
            lkIrsTip.Properties.DisplayMember = "IRSFTACIKLAMA"
            lkIrsTip.Properties.DataSource = dtables
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Grid setup runs before the first fill, so both views are configured when Acilislistele binds
    ''' its table. Permissions and captions are applied after the data is bound.
    ''' </summary>
    Private Sub FrmListIrsaliye_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim Convert As New Obredex.Convert
            Convert.EnumToDatatable(GetType(Obredex.Enums.Moduller))
            Lay.EventObject(SplitContainerControl1, Name)
            Dim GrdView As New Obredex.Views.Grid(GridViewIrsaliyeListesi)
            GrdView.Indicator(50)
            Lay.EventObject(GridViewIrsaliyeListesi, Name)

            Dim GrdView1 As New Obredex.Views.Grid(GridViewIrsaliyeKalemListesi)
            GrdView1.Indicator(50)
            Lay.EventObject(GridViewIrsaliyeKalemListesi, Name)
            ' The header grid is wrapped a second time, now together with BarManager1, and both
            ' grids get ListeAyar with the same 50 used for their indicators.
            Dim IrsaliyeListesiView As New Obredex.Views.Grid(GridViewIrsaliyeListesi, BarManager1)
            IrsaliyeListesiView.ListeAyar(50, True)

            Dim IrsaliyeKalemListesiView As New Obredex.Views.Grid(GridViewIrsaliyeKalemListesi)
            IrsaliyeKalemListesiView.ListeAyar(50, True)

            ' Even-row styling is switched off for the item grid only.
            GridViewIrsaliyeKalemListesi.OptionsView.EnableAppearanceEvenRow = False

            ' Acilislistele does not read the date pickers or the text filters, so running it
            ' before they are initialised has no effect on its result.
            Acilislistele()
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("name", GetType(String))
            dt.Rows.Add(1, "1-Stok Kartı")
            dt.Rows.Add(2, "2-Hizmet Kartı")
            dt.Rows.Add(3, "3-Açıklama Satırı")
            dt.Rows.Add(4, "4-İndirim Satırı")
            dt.Rows.Add(5, "5-Masraf Satırı")
            dt.Rows.Add(6, "6-Paket Kartı")
            dt.Rows.Add(7, "7-Paket/Stok")
            dt.Rows.Add(8, "8-Paket/Hizmet")
            dt.Rows.Add(9, "9-Demirbaş Kartı")

            ' Both pickers start at the current moment. The filtered lists send only their date
            ' part, so the first filtered search covers today alone.
            txttarih1.EditValue = Now
            txttarih2.EditValue = Now

            DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Hidden

            ' Bar1 is hidden when the form is opened as a dialog.
            If FormDialog = True Then
                Bar1.Visible = False
            Else
                Bar1.Visible = True
            End If
            BaslikGetir()
            PlasiyerGetir()

            YetkiKontrol()


            ' The five quantity columns receive the Miktar digit format with no editor button.
            Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
            Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR2, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
            Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR3, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
            Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR4, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)
            Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR5, Islemler.HaneBoy.Miktar, Obredex.Editors.HaneBoy.ButtonType.None)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Hides price columns in both grids unless the Fiyat permission is granted, then gives them
    ''' the Fiyat digit format. A column counts as a price column when its Tag text contains
    ''' "FIYAT"; the match is case-sensitive, so a Tag of "IRSHARFIYAT" qualifies and "fiyat" does
    ''' not. Columns without a Tag are never affected.
    ''' </summary>
    Sub YetkiKontrol()
        Try
            ' Form Yetki kontrolleri
            Dim YetkiMiktar As Boolean = False
            Dim YetkiFiyat As Boolean = False

            YetkiMiktar = Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Miktar, False)
            YetkiFiyat = Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Fiyat, False)

            ' Hidden price columns are also removed from the customization form, so the user
            ' cannot show them again from there.
            For Each dcKalem As GridColumn In GridViewIrsaliyeListesi.Columns
                If dcKalem.Tag IsNot Nothing AndAlso dcKalem.Tag.ToString.Contains("FIYAT") Then
                    dcKalem.Visible = YetkiFiyat
                    dcKalem.OptionsColumn.ShowInCustomizationForm = YetkiFiyat
                End If
            Next
            For Each dcKalem As GridColumn In GridViewIrsaliyeKalemListesi.Columns
                If dcKalem.Tag IsNot Nothing AndAlso dcKalem.Tag.ToString.Contains("FIYAT") Then
                    dcKalem.Visible = YetkiFiyat
                    dcKalem.OptionsColumn.ShowInCustomizationForm = YetkiFiyat
                End If
            Next
            ' The format is applied whether or not the permission hid the column, so a column that
            ' is shown later already has it.
            For Each dcKalem As GridColumn In GridViewIrsaliyeListesi.Columns
                If dcKalem.Tag IsNot Nothing AndAlso dcKalem.Tag.ToString.Contains("FIYAT") Then
                    Obredex.Editors.HaneBoy.Column(dcKalem, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
                End If
            Next
            For Each dcKalem As GridColumn In GridViewIrsaliyeKalemListesi.Columns
                If dcKalem.Tag IsNot Nothing AndAlso dcKalem.Tag.ToString.Contains("FIYAT") Then
                    Obredex.Editors.HaneBoy.Column(dcKalem, Islemler.HaneBoy.Fiyat, Obredex.Editors.HaneBoy.ButtonType.None)
                End If
            Next
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Irsaliye module's titles of type Can1 and uses Saha1 to Saha3 as the captions of
    ''' the three special code columns.
    ''' </summary>
    Sub BaslikGetir()
        Try
            Dim Basliklar As New Obredex.Data.Eta.Titles(Islemler.Command, Obredex.Enums.Moduller.Irsaliye)
            Dim iTitle As Obredex.Data.Eta.Titles.IResult = Basliklar.Islem(Obredex.Data.Eta.Titles.[Type].Can1)
            colIRSFISOZKOD1.Caption = iTitle.Saha1
            colIRSFISOZKOD2.Caption = iTitle.Saha2
            colIRSFISOZKOD3.Caption = iTitle.Saha3
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Binds the plasiyer selector to the shared Islemler.DtPlasiyerler table, storing SATPLSKOD
    ''' and showing SATPLSUNVAN.
    ''' </summary>
    Sub PlasiyerGetir()
        Try

            Me.secPlasiyer.DataSource = Islemler.DtPlasiyerler
            Me.secPlasiyer.ValueMember = "SATPLSKOD"
            Me.secPlasiyer.DisplayMember = "SATPLSUNVAN"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' The SELECT and FROM of the three note lists: IRSFIS with its type from IRSFISTIP. The
    ''' flag columns are repeated as BIT casts, which SqlClient returns as Boolean, so the
    ''' grid gets checkbox-ready copies with a 2 suffix while the raw columns stay as stored.
    ''' </summary>
    Function IrsFisSecimi() As String
        Return "SELECT *,CAST(IRSFISIPTALFLAG AS BIT) AS IRSFISIPTALFLAG2,
CAST(IRSFISIADEFLAG AS BIT) AS  IRSFISIADEFLAG2, CAST(IRSFISTEVKIFATFLAG AS BIT) AS  IRSFISTEVKIFATFLAG2,
CAST(IRSFISKDVDAHILFLAG AS BIT) AS  IRSFISKDVDAHILFLAG2
FROM " & Islemler.SirketName & "..IRSFIS WITH (NOLOCK) INNER JOIN " & Islemler.SirketName & "..IRSFISTIP ON IRSFTNO=IRSFISTIPI "
    End Function
    ''' <summary>
    ''' Fills the grid when the form opens, using only the module restriction and the direction
    ''' flag. The date, type, cari, number and special code filters are not used here. It returns
    ''' silently if the Listeleme permission check fails.
    ''' </summary>
    Sub Acilislistele()
        Try
            If Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Listeleme, True) = False Then Return
            ' The restriction text is inserted right after WHERE 1=1 with no connector, so it has
            ' to be empty or begin with its own AND.
            Dim TsSql As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Irsaliye, 1).ToString
            ' In the invoicing modes nothing is queried and the grid keeps its current source.
            If FaturalastirmaTipi = IrsFatura.Normal Then 'Faturalaştırıldı seçili değilse 
                Dim cmds2 As New SqlClient.SqlCommand
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                cmds2.Connection = Baglan
                ' WHERE 1=1 lets every appended condition start with AND. Flag Tumu applies no
                ' direction filter, Alis keeps IRSFISGCFLAG=1 and any other value keeps
                ' IRSFISGCFLAG=2.
                cmds2.CommandText = IrsFisSecimi() & "
 WHERE 1=1 " & TsSql & " AND " & If(Flag = Gc.Tumu, "1=1", If(Flag = Gc.Alis, "IRSFISGCFLAG=1", "IRSFISGCFLAG=2")) & "
ORDER BY IRSFISTAR DESC,IRSFISEVRAKNO1"
                Dim adps As New SqlDataAdapter(cmds2)
                Dim dtables As New DataTable
                adps.Fill(dtables)
                ' Each run binds a new DataTable, so earlier rows and any changes to them are
                ' dropped.
                GridControl1.DataSource = dtables
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            End If
        Catch ex As Exception
            ' The connection is also closed on failure, so the next list can open it again.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    Sub Kisitlistele()
        Try
            If Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Listeleme, True) = False Then Return
            Dim TsSql As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Irsaliye, 1).ToString
            If FaturalastirmaTipi = IrsFatura.Normal Then 'Faturalaştırıldı seçili değilse 
                Dim cmds2 As New SqlClient.SqlCommand
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                cmds2.Connection = Baglan
                ' Rows are also limited to IRSFISFATKONT=1 and IRSFISFATREFNO=0, which the
                ' opening list does not require. Only the date part of each picker is sent, and
                ' BETWEEN includes both ends.
                cmds2.CommandText = IrsFisSecimi() & "
                WHERE 1=1 " & TsSql & " AND " & If(Flag = Gc.Tumu, "1=1", If(Flag = Gc.Alis, "IRSFISGCFLAG=1", "IRSFISGCFLAG=2")) & "
                and IRSFISFATKONT=1 AND IRSFISFATREFNO=0 " & If(lkIrsTip.EditValue Is Nothing, "", "AND IRSFISTIPI=" & lkIrsTip.EditValue & "") & "
                and IRSFISTAR between '" & CDate(txttarih1.EditValue).ToString("yyyy-MM-dd") & "' and '" & CDate(txttarih2.EditValue).ToString("yyyy-MM-dd") & "'
                " & If(txtcarkod1.Text.Trim.Length = 0, "", "And IRSFISCARKOD=@CarKod") & CariKisit.ExistsSorgu("IRSFISCARKOD") & " /*Cari Kısıtı*/
                " & If(txtirsaliyeno1.Text.Trim.Length = 0, "", "And IRSFISEVRAKNO1>=@IrsaliyeNo1") & " /*irsaliye Büyüktür*/
                " & If(txtirsaliyeno2.Text.Trim.Length = 0, "", "And IRSFISEVRAKNO1<=@IrsaliyeNo2") & " /*irsaliye küçüktür*/
                " & If(txtozkod1.Text.Trim.Length = 0, "", "And IRSFISOZKOD1=@OzKod1") & " /* Özel Kod1 */
                " & If(txtozkod2.Text.Trim.Length = 0, "", "And IRSFISOZKOD2=@OzKod2") & " /* Özel Kod2 */
                " & If(txtozkod3.Text.Trim.Length = 0, "", "And IRSFISOZKOD3=@OzKod3") & " /* Özel Kod3 */
                ORDER BY IRSFISTAR DESC,IRSFISEVRAKNO1"
                ' All six parameters are added even when their conditions were left out. SQL
                ' Server accepts declared parameters that the statement does not use, so empty
                ' text boxes cause no error.
                cmds2.Parameters.AddWithValue("@CarKod", txtcarkod1.Text)
                cmds2.Parameters.AddWithValue("@IrsaliyeNo1", txtirsaliyeno1.Text)
                cmds2.Parameters.AddWithValue("@IrsaliyeNo2", txtirsaliyeno2.Text)
                cmds2.Parameters.AddWithValue("@OzKod1", txtozkod1.Text)
                cmds2.Parameters.AddWithValue("@OzKod2", txtozkod2.Text)
                cmds2.Parameters.AddWithValue("@OzKod3", txtozkod3.Text)
                Dim adps As New SqlDataAdapter(cmds2)
                Dim dtables As New DataTable
                adps.Fill(dtables)
                GridControl1.DataSource = dtables
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Else
            End If
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Lists notes for bulk invoicing in the invoicing modes. It requires a note type and uses the
    ''' same date, cari, number and special code filters as Kisitlistele.
    ''' </summary>
    Sub Toplulistele()
        Try
            If Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Listeleme, True) = False Then Return
            Dim TsSql As String = Kisit.ModulKontrol(Obredex.Enums.Moduller.Irsaliye, 1).ToString
            ' Checkbox multi-selection is switched on before the type check, so the header grid
            ' keeps that mode even when the method stops early.
            GridViewIrsaliyeListesi.OptionsSelection.MultiSelect = True
            GridViewIrsaliyeListesi.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect

            ' Without a selected type the user is told to pick one and the grid keeps its current
            ' rows.
            If lkIrsTip.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen İrsaliye Tipi Seçiniz...", True)
                Exit Sub
            End If
            Try
                Dim cmds As New SqlClient.SqlCommand
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                cmds.Connection = Baglan
                ' Here the direction condition comes straight after WHERE and the restriction text
                ' is appended to it directly. With Flag Tumu this gives "WHERE 1=1<restriction>",
                ' so the restriction again needs its own leading AND.
                If FaturalastirmaTipi <> IrsFatura.Normal Then 'Faturalaştırıldı seçili değilse 
                    ' The note type is required here rather than optional.
                    cmds.CommandText = IrsFisSecimi() & "
                WHERE " & If(Flag = Gc.Tumu, "1=1", If(Flag = Gc.Alis, "IRSFISGCFLAG=1", "IRSFISGCFLAG=2")) & TsSql & "
                and IRSFISFATKONT=1 AND IRSFISFATREFNO=0 AND IRSFISTIPI=" & lkIrsTip.EditValue & "
                and IRSFISTAR between '" & CDate(txttarih1.EditValue).ToString("yyyy-MM-dd") & "' and '" & CDate(txttarih2.EditValue).ToString("yyyy-MM-dd") & "'
                " & If(txtcarkod1.Text.Trim.Length = 0, "", "And IRSFISCARKOD=@CarKod") & CariKisit.ExistsSorgu("IRSFISCARKOD") & " /*Cari Kısıtı*/
                " & If(txtirsaliyeno1.Text.Trim.Length = 0, "", "And IRSFISEVRAKNO1>=@IrsaliyeNo1") & " /*irsaliye Büyüktür*/
                " & If(txtirsaliyeno2.Text.Trim.Length = 0, "", "And IRSFISEVRAKNO1<=@IrsaliyeNo2") & " /*irsaliye küçüktür*/
                " & If(txtozkod1.Text.Trim.Length = 0, "", "And IRSFISOZKOD1=@OzKod1") & " /* Özel Kod1 */
                " & If(txtozkod2.Text.Trim.Length = 0, "", "And IRSFISOZKOD2=@OzKod2") & " /* Özel Kod2 */
                " & If(txtozkod3.Text.Trim.Length = 0, "", "And IRSFISOZKOD3=@OzKod3") & " /* Özel Kod3 */
                ORDER BY IRSFISTAR DESC,IRSFISEVRAKNO1"
                    cmds.Parameters.AddWithValue("@CarKod", txtcarkod1.Text)
                    cmds.Parameters.AddWithValue("@IrsaliyeNo1", txtirsaliyeno1.Text)
                    cmds.Parameters.AddWithValue("@IrsaliyeNo2", txtirsaliyeno2.Text)
                    cmds.Parameters.AddWithValue("@OzKod1", txtozkod1.Text)
                    cmds.Parameters.AddWithValue("@OzKod2", txtozkod2.Text)
                    cmds.Parameters.AddWithValue("@OzKod3", txtozkod3.Text)
                End If
                Dim adps As New SqlDataAdapter(cmds)
                Dim dtables As New DataTable
                adps.Fill(dtables)
                ' The new table replaces the grid's data source; any rows checked earlier are not
                ' carried over.
                GridControl1.DataSource = dtables
                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Catch ex As Exception
                ' Query and binding errors are reported here after the connection is closed. The
                ' outer handler only covers the steps before this block.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try

        Catch ex As Exception

        End Try

    End Sub
End Class
