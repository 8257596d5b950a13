' Turns one or more selected header records, passed in as reference numbers, into a single new
' irsaliye record. The constructor stores the settings and calls Info. Info loads the qualifying
' header rows, trims References to the rows actually found, checks that they share one cari and
' one GC flag, and prefills the editors from the first row plus the CARKART and KIMLIKLER lookups.
' Any edit to a tracked editor sets bekle, which makes FormClosing ask before closing.
' BarButtonItem1 then does the save inside one transaction. It reads grouped lines per reference,
' builds the IRSFIS/IRSHAR models and hands them to ManageIrsaliye.CreateIrsaliye. It then stamps
' every source header with the new reference and copies its ACIKLAMALAR rows, committing only
' after all of these steps succeed.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Convert
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Extensions
Imports ObredexCommon.Obredex.Functions
Imports ObredexCommon.Obredex.Controls.GridView
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Selections
Imports ObredexComponents
Imports ObredexCommon.Obredex.Enums.Eta
Imports System.Linq
Imports ObredexCommon.Obredex.Data.Eta
Imports System.Data
Imports DevExpress.XtraEditors
Imports ObredexForms
Imports LanroTia.FrmIrsaliye
Imports DevExpress.Data
Imports ObredexCommon.Obredex.Data.PrileZo
Imports ObredexCommon.Obredex.Enums
Imports ObredexCariForms

Public Class FrmIrsaliyestir

    ''' <summary>
    ''' Starts from the shared Islemler.Command connection string. The constructor replaces it with
    ''' a new connection built from the caller's connection string, so this form opens, closes and
    ''' runs its transaction on its own connection object.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Starts as the caller's reference list. Info overwrites it with the references of the rows
    ''' that passed its filter, so the save loops and the References(0) lookups only see qualifying
    ''' headers.
    ''' </summary>
    Private References As List(Of Integer)
    Dim SirKet As String
    ''' <summary>
    ''' Header rows loaded by Info. Row 0 supplies the cari, the GC flag and every prefilled editor
    ''' value.
    ''' </summary>
    Dim FisTable As New DataTable
    ''' <summary>
    ''' Grouped line rows filled during the save. The rows of all references end up in this one
    ''' table, and each becomes one IRSHAR model.
    ''' </summary>
    Dim HarTable As New DataTable
    Dim Msg As New Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Fiş tipi number given by the caller. It is shown in txtIrsFisTip and is also the key used at
    ''' save time to look up IRSGENFTTIP for the GC flag, whatever the user later picks in
    ''' txtIrsFisTip.
    ''' </summary>
    Private DefaultFisTip As Integer

    ''' <summary>
    ''' Chooses which column names and queries Info and the save use. Its numeric value is also
    ''' written to IRSFISKAYNAK on the created record.
    ''' </summary>
    Private Modul As IrsModul

    ''' <summary>
    ''' Comma-separated reference list built by Info for the SQL IN clause. For example, references
    ''' 12, 15 and 20 give "12,15,20".
    ''' </summary>
    Private InRef As String = ""
    ''' <summary>
    ''' Unsaved-changes flag. The shared TextChanged handler sets it, Info and a successful save
    ''' clear it, and FormClosing reads it to decide whether to ask.
    ''' </summary>
    Dim bekle As Boolean = False

    ''' <summary>
    ''' The numeric values are stored as IRSFISKAYNAK on the new record, and 17 is also matched
    ''' against ACIKMODUL when descriptions are copied. Renumbering a member therefore changes the
    ''' data written and read.
    ''' </summary>
    Public Enum IrsModul
        Siparis = 17
        Teklif = 101
        SatinAlma = 43
    End Enum

    ''' <summary>
    ''' InitializeComponent must run before Info, because Info writes straight into the editors. If
    ''' Info finds nothing to convert, it disposes the form before the constructor returns.
    ''' </summary>
    Public Sub New(_references As List(Of Integer), Connection As SqlConnection, mdl As IrsModul, _Sirket As String, _DefaultFisTip As Integer)
        InitializeComponent()
        References = _references
        SirKet = _Sirket
        Baglan = New SqlConnection(Connection.ConnectionString)
        Modul = mdl
        DefaultFisTip = _DefaultFisTip
        Info(mdl)
    End Sub

    ''' <summary>
    ''' Builds the IN list, loads the qualifying headers and validates them as one group. It then
    ''' fills the editors from the first header and from the cari master data. Any exception
    ''' disposes the form and is rethrown to whoever created the form.
    ''' </summary>
    Sub Info(mdl As IrsModul)
        Try
            For Each Item In References
                InRef &= Item.ToString & ","
            Next
            ' Strips the trailing comma left by the loop. An empty list leaves InRef empty, so the
            ' IN () query below fails and control goes to the Catch block.
            If InRef.EndsWith(",") Then InRef = InRef.Substring(0, InRef.Length - 1)

            Dim IrsFisTable As String = ""
            Dim RefField As String = ""
            Dim KarsilasFlagField As String = ""
            Dim CarKodField As String = ""
            Dim FisTipiField As String = ""
            Dim GcFlagField As String = ""
            Dim GenToplam As String = ""
            Dim OzKod1Field As String = ""
            Dim OzKod2Field As String = ""
            Dim OzKod3Field As String = ""
            Dim AciklamaField As String = ""
            Dim Aciklama2Field As String = ""
            Dim Aciklama3Field As String = ""
            Dim TarihField As Date
            Dim FatuFormRefNoField As String = ""
            Dim IrsFormRefnoField As String = ""
            Dim FatevrakField1 As String = ""
            Dim FatevrakField2 As String = ""

            ' Maps the module to its header table and column names, so the query and the prefill
            ' code below can use one code path for every module.
            Select Case mdl
                Case IrsModul.Siparis
                    KarsilasFlagField = "SIPFISKARSILAFLAG"
                    IrsFisTable = "SIPFIS"
                    RefField = "SIPFISREFNO"
                    CarKodField = "SIPFISCARKOD"
                    GcFlagField = "SIPFISGCFLAG"
                    GenToplam = "SIPFISGENTOPLAM"
                    OzKod1Field = "SIPFISOZKOD1"
                    OzKod2Field = "SIPFISOZKOD2"
                    OzKod3Field = "SIPFISOZKOD3"
                    AciklamaField = "SIPFISACIKLAMA1"
                    Aciklama2Field = "SIPFISACIKLAMA2"
                    Aciklama3Field = "SIPFISACIKLAMA3"
                    FatuFormRefNoField = "SIPFISFATREFNO"
                    IrsFormRefnoField = "SIPFISIRSREFNO"
                    FatevrakField1 = "SIPFISEVRAKNO1"
                    FatevrakField2 = "SIPFISEVRAKNO2"
                Case IrsModul.Teklif

            End Select

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            Dim da As New SqlDataAdapter(cmd)

            ' Keeps only headers whose KarsilasFlag column is 1 and whose fatura and irsaliye
            ' reference columns are both still 0. Headers that were already converted, or not yet
            ' flagged, silently drop out of the selection.
            cmd.CommandText = "select * from " & IrsFisTable & " 
WHERE " & RefField & " IN (" & InRef & ") AND " & KarsilasFlagField & "=1 AND (" & FatuFormRefNoField & "=0 AND " & IrsFormRefnoField & "=0)"
            FisTable.Rows.Clear()
            da.Fill(FisTable)
            ' Narrows References to the rows really returned. For example, if 12, 15 and 20 were
            ' passed but only 12 and 20 qualify, the save later touches only 12 and 20.
            References = FisTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(RefField))).ToList()

            Dim _cariKod As String = ""
            Dim _fisTipi As Gcflag = 1

            ' With nothing to convert, the form shows a message, sets Cancel and disposes itself
            ' instead of opening empty.
            If FisTable.Rows.Count = 0 Then
                Msg.Mesaj("İrsaliyeleşecek Kayıt Bulunamadı ...", True)
                Me.DialogResult = DialogResult.Cancel
                Me.Dispose()
                Exit Sub
            Else
                ' The first row is the baseline that every other row's cari and GC flag are
                ' compared against.
                _cariKod = FisTable.Rows(0)(CarKodField)
                _fisTipi = FisTable.Rows(0)(GcFlagField)

                Dim toplam As Decimal = 0.0
                ' A mismatch shows a message and sets DialogResult to Cancel, but it does not
                ' leave the loop. The message therefore repeats for each differing row, and the
                ' prefill below still runs.
                For i = 0 To FisTable.Rows.Count - 1
                    If _cariKod.Trim <> FisTable.Rows(i)(CarKodField).ToString.Trim Then
                        Msg.Mesaj("Carileri Farklı Fiş Seçimi Yapılmış ...", True)
                        Me.DialogResult = DialogResult.Cancel
                    End If
                    If _fisTipi <> FisTable.Rows(i)(GcFlagField).ToString.Trim Then
                        Msg.Mesaj("Alış / Satış Fişleri Toplu İrsaliyeştirme Yapılamaz ...", True)
                        Me.DialogResult = DialogResult.Cancel
                    End If
                    toplam += FisTable.Rows(i)(GenToplam)
                Next

                If DefaultFisTip = 0 Then
                    txtIrsFisTip.Text = DefaultFisTip
                Else
                    txtIrsFisTip.Text = DefaultFisTip
                End If
                ' Defaults the irsaliye date to the current moment. The remaining header fields
                ' are copied from the first selected row only.
                txtTarih.EditValue = Now()
                txtOzKod1.Text = FisTable.Rows(0)(OzKod1Field)
                txtOzKod2.Text = FisTable.Rows(0)(OzKod2Field)
                txtOzKod3.Text = FisTable.Rows(0)(OzKod3Field)
                txtEvrakNo2.Text = FisTable.Rows(0)(FatevrakField1)
                txtEvrakNo3.Text = FisTable.Rows(0)(FatevrakField2)
                txtteslimatsekli.EditValue = FisTable.Rows(0)(Aciklama2Field)
                txtodemesekli.Text = FisTable.Rows(0)(AciklamaField)
                txtNot.Text = FisTable.Rows(0)(Aciklama3Field)
                txtCarKod.Text = _cariKod
            End If

            ' CariKisit.Sorgu() appends extra WHERE conditions, so a cari outside those conditions
            ' is reported as not found. @CARKOD stays on cmd and is reused by the KIMLIKLER query
            ' below.
            cmd.CommandText = "select * FROM CARKART WITH(NOLOCK) WHERE 1=1 " & CariKisit.Sorgu() & " AND CARKOD=@CARKOD"
            cmd.Parameters.AddWithValue("@CARKOD", _cariKod)

            Dim Reader1 As SqlDataReader = cmd.ExecuteReader()
            If Reader1.Read() Then
                txtCarUnvan.Text = Reader1("CARUNVAN").ToString.Trim
                txtVerDaire.Text = Reader1("CARVERDAIRE").ToString.Trim
                txtVerHesNo.Text = Reader1("CARVERHESNO").ToString.Trim
                ' The due date is derived only when the editor is still empty. For example, a
                ' CARMUAFGUN of 30 gives now plus 30 days, and 0 leaves the date unset.
                If txtVadeTarihi.EditValue Is Nothing Then
                    Dim MuafGunlu As Integer = Reader1("CARMUAFGUN").ToString
                    If MuafGunlu <> 0 Then
                        txtVadeTarihi.EditValue = Now.AddDays(MuafGunlu)
                    Else
                    End If
                End If
                ' The reader must be closed before cmd runs another reader on the same connection,
                ' so each branch closes it explicitly.
                Reader1.Close()

                ' No new parameter is added here, because @CARKOD from the CARKART query is still
                ' on cmd.
                cmd.CommandText = "SELECT KIMMERNISNO FROM KIMLIKLER WITH(NOLOCK) WHERE KIMKOD=@CARKOD"
                Reader1 = cmd.ExecuteReader()
                If Reader1.Read() Then
                    txtTcKimlikNo.Text = Reader1("KIMMERNISNO").ToString.Trim
                    Reader1.Close()
                Else
                    Reader1.Close()
                End If
            Else
                ' A missing cari card ends with a message and disposal of the form, with no Cancel
                ' result set.
                Reader1.Close()
                Msg.Mesaj(_cariKod & " Nolu Cari Kart Bulunamadı ...", True)
                Me.Dispose()
            End If
            ' Filling the editors above fires TextChanged, which sets bekle. Clearing it here lets
            ' an unchanged form close without the save prompt.
            bekle = False
        Catch ex As Exception
            Me.Dispose()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the fiş tipi list and puts the FisTipNo of the first selected entry into the editor.
    ''' Any error is swallowed, leaving the previous value.
    ''' </summary>
    Private Sub txtIrsFisTip_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisTip.ButtonClick
        Try
            Dim FrmFisTipList As New FrmIrsFisTipList
            If FrmFisTipList.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim Value As Integer = FrmFisTipList.Result(0).FisTipNo
                Dim FrmVeri As FrmIrsaliye = New FrmIrsaliye

                txtIrsFisTip.Text = Value
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Asks only when bekle is set: OK lets the form close and any other answer cancels the close.
    ''' When bekle is clear, the form closes without asking.
    ''' </summary>
    Private Sub FrmIrsaliyestir_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If bekle Then
                If Msg.Sor(Msg.AskCloseSave, True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for every tracked editor. Any text change, including changes made by code,
    ''' marks the form as having unsaved changes.
    ''' </summary>
    Private Sub txtTarih_TextChanged(sender As Object, e As EventArgs) Handles txtVadeTarihi.TextChanged, txtTarih.TextChanged, txtEvrakNo3.TextChanged, txtEvrakNo2.TextChanged, txtEvrakNo.TextChanged, txtOzKod3.TextChanged, txtOzKod2.TextChanged, txtOzKod1.TextChanged, txtIrsFisTip.TextChanged, txtEposta.TextChanged, txtCarUnvan.TextChanged, txtCarKod.TextChanged, txtVerDaire.TextChanged, txtVerHesNo.TextChanged, txtTcKimlikNo.TextChanged, txtBelgeTipi.TextChanged, txtGonderimSekli.TextChanged
        Try
            bekle = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The repository objects are created with the editors and then dropped, so whatever they set
    ''' on txtBelgeTipi, txtGonderimSekli and txtteslimatsekli comes from their constructors. Errors
    ''' here are ignored, and the form opens anyway.
    ''' </summary>
    Private Sub FrmIrsaliyestir_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim LtextBelgeTipi As New ObredexCommon.Obredex.Data.Eta.Repository.IrsaliyeTipi(txtBelgeTipi)
            Dim LtextGonderimSekli As New ObredexCommon.Obredex.Data.Eta.Repository.GonderiSekliTipi(txtGonderimSekli)
            Dim teslimatsekli As New ObredexCommon.Obredex.Data.PrileZo.Repository.TeslimatTip(Islemler.Command, txtteslimatsekli)
            BaslikGetir()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Save handler. It validates the fiş tipi and belge tipi, asks for confirmation, then runs
    ''' every read and write on one command inside one transaction. Any failure rolls everything
    ''' back and reports the error.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim Donustur As New ObredexCommon.Obredex.Convert
            If txtIrsFisTip.Text.ToString.Trim = "" Then
                Msg.Mesaj("Lütfen Fiş Tipi Seçiniz ...", True)
                txtIrsFisTip.Focus()
                Return
            End If
            If txtTarih.EditValue Is Nothing Then
                ' A missing date is silently replaced with the current moment instead of blocking
                ' the save.
                txtTarih.EditValue = Now
            End If
            If txtBelgeTipi.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Belge Tipi Seçiniz ...", True)
                txtBelgeTipi.Focus()
                Return
            End If

            If Msg.Sor("İrsaliyeleştirme İşlemini Başlatmak İstediğinizden Emin misiniz ...", False) = DialogResult.OK Then

            Else
                Exit Sub
            End If

            ' The connection is reopened fresh so that BeginTransaction below runs on an open
            ' connection in a known state.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan

            ' cmd carries this transaction. Every query below, and the ManageIrsaliye instance
            ' that receives cmd, therefore runs inside it.
            Dim trans As SqlTransaction
            trans = Baglan.BeginTransaction()
            cmd.Transaction = trans
            Dim dt As New SqlDataAdapter
            Dim dr As SqlDataReader
            Try

                ' HarTable is emptied first, then the grouped lines of each order are appended
                ' one after another. Lines from different orders are never merged with each other.
                HarTable.Rows.Clear()
                ' Runs one grouped line query per reference. Lines with the same ref, takip no,
                ' kod tipi, stock code, cins, unit and all four descriptions collapse into one
                ' row: quantities and amounts are summed, and the other columns take their MAX.
                ' For example, two identical stock lines of 3 and 5 units in one order become a
                ' single row with SIPHARMIKTAR 8.
                For Each Item In References
                    dt.SelectCommand = cmd
                    Select Case Modul
                        Case IrsModul.Teklif

                        Case IrsModul.SatinAlma

                        Case IrsModul.Siparis
                            ' The two correlated subqueries take the first TSIPHARTOPLAM row
                            ' matching the line's ref and takip no for SHTKONU 1 (text) and 2
                            ' (number). ISNULL yields '' or 0 when no such row exists.
                            cmd.CommandText = "select SIPHARKODTIP,SIPHARSTKKOD,SIPHARSTKCINS,SIPHARSTKBRM,
SUM(SIPHARMIKTAR) SIPHARMIKTAR,
SUM(SIPHARMIKTAR2) SIPHARMIKTAR2,
SUM(SIPHARMIKTAR3) SIPHARMIKTAR3,
SUM(SIPHARMIKTAR4) SIPHARMIKTAR4,
SUM(SIPHARMIKTAR5) SIPHARMIKTAR5,
MAX(SIPHARFIYAT) AS SIPHARFIYAT,
SIPHARACIKLAMA,SIPHARACIKLAMA1,SIPHARACIKLAMA2,SIPHARACIKLAMA3,
MAX(SIPHARBARKOD) AS SIPHARBARKOD,
MAX(SIPHARBENZERKOD) AS SIPHARBENZERKOD,
MAX(SIPHAROZDESKOD) AS SIPHAROZDESKOD,'' AS SIPHAROZKOD,
MAX(SIPHARDEPOKOD) AS SIPHARDEPOKOD,
MAX(SIPHARPARTINO) AS SIPHARPARTINO,
MAX(SIPHARDOVKOD) AS SIPHARDOVKOD,
MAX(SIPHARKDVYUZ) AS SIPHARKDVYUZ,
MAX(SIPHARMASMER) AS SIPHARMASMER,
MAX(SIPHARISKYUZ1) AS SIPHARISKYUZ1,
MAX(SIPHARISKYUZ2) AS SIPHARISKYUZ2,
MAX(SIPHARISKYUZ3) AS SIPHARISKYUZ3,
MAX(SIPHARISKYUZ4) AS SIPHARISKYUZ4,
MAX(SIPHARISKYUZ5) AS SIPHARISKYUZ5,
MAX(SIPHARFIYTIP) AS SIPHARFIYTIP,
MAX(SIPHAREBTAGR) AS SIPHAREBTAGR,
MAX(SIPHAREBTBOY) AS SIPHAREBTBOY,
MAX(SIPHAREBTEN) AS SIPHAREBTEN,
MAX(SIPHAREBTHCM) AS SIPHAREBTHCM,
MAX(SIPHAREBTYUK) AS SIPHAREBTYUK,
MAX(SIPHARTERMINTAR)AS SIPHARTERMINTAR,
SUM(SIPHARKDVMATRAH) AS SIPHARKDVMATRAH,
SUM(SIPHARKDVTUTAR) AS SIPHARKDVTUTAR,
SUM(SIPHARTOPLAMIND) AS SIPHARTOPLAMIND,
SUM(SIPHARTUTAR) AS SIPHARTUTAR,
MAX(SIPHARDOVFIYAT) AS SIPHARDOVFIYAT,
MAX(SIPHARDOVKUR) AS SIPHARDOVKUR,
MAX(SIPHARDOVTUR) AS SIPHARDOVTUR,
SUM(SIPHARDOVTUTAR) AS SIPHARDOVTUTAR,
ISNULL((SELECT TOP 1 SHTACIKLAMA1 FROM " & Islemler.SirketName & "..TSIPHARTOPLAM WHERE SHTREFNO=SIPHARREFNO  AND SHTEVRAKNO2=SIPHAR.SIPHARTAKIPNO   AND SHTKONU='" & 1 & "'),'') AS SIPHARAMBALAJ,
ISNULL((SELECT TOP 1 SHTSAYI1 FROM " & Islemler.SirketName & "..TSIPHARTOPLAM WHERE SHTREFNO=SIPHARREFNO AND  SHTEVRAKNO2=SIPHAR.SIPHARTAKIPNO   AND SHTKONU='" & 2 & "'),0) AS SIPHARAMBALAJMIK 
FROM SIPHAR WITH(NOLOCK) WHERE SIPHARREFNO='" & Item & "' 
group by SIPHARREFNO,SIPHARTAKIPNO,SIPHARKODTIP,SIPHARSTKKOD,SIPHARSTKCINS,SIPHARSTKBRM,SIPHARACIKLAMA,SIPHARACIKLAMA1,SIPHARACIKLAMA2,SIPHARACIKLAMA3"
                            dt.Fill(HarTable)
                    End Select
                Next

                Dim IrsaliyeManager = New ObredexCommon.Obredex.Data.Eta.Manage.ManageIrsaliye(cmd, Islemler.MasterName, Islemler.KulKod, Islemler.KulSevNo)
                Dim _IrsFisGrup As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSFIS)
                Dim IrsFisTopGrup As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSFISTOPLAM)

                Dim _IrsFis As New ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSFIS
                Dim _IrsHarGrup As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSHAR)

                ' Maps each grouped row to one IRSHAR. Cari code, line type, date and belge tipi
                ' come from the form's editors instead of the source rows, so every line carries
                ' the same header-level values.
                For n = 0 To HarTable.Rows.Count - 1
                    Dim row As DataRow = HarTable.Rows(n)
                    Dim _IrsHar As New ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSHAR
                    Select Case Modul
                        Case IrsModul.Teklif
                        Case IrsModul.SatinAlma
                        Case IrsModul.Siparis
                            _IrsHar.IRSHARACIKLAMA = row("SIPHARACIKLAMA")
                            _IrsHar.IRSHARACIKLAMA1 = row("SIPHARACIKLAMA1").ToString
                            _IrsHar.IRSHARACIKLAMA2 = row("SIPHARACIKLAMA2").ToString
                            _IrsHar.IRSHARACIKLAMA3 = row("SIPHARACIKLAMA3").ToString
                            _IrsHar.IRSHARBARKOD = row("SIPHARBARKOD").ToString
                            _IrsHar.IRSHARBENZERKOD = row("SIPHARBENZERKOD").ToString
                            _IrsHar.IRSHARCARKOD = txtCarKod.Text.ToString
                            _IrsHar.IRSHARDEPOKOD = row("SIPHARDEPOKOD").ToString
                            _IrsHar.IRSHARSTKKOD = row("SIPHARSTKKOD").ToString
                            _IrsHar.IRSHARSTKCINS = row("SIPHARSTKCINS").ToString
                            _IrsHar.IRSHARSTKBRM = row("SIPHARSTKBRM").ToString

                            _IrsHar.IRSHARMIKTAR = row("SIPHARMIKTAR").ToString
                            _IrsHar.IRSHARMIKTAR2 = row("SIPHARMIKTAR2").ToString
                            _IrsHar.IRSHARMIKTAR3 = row("SIPHARMIKTAR3").ToString
                            _IrsHar.IRSHARMIKTAR4 = row("SIPHARMIKTAR4").ToString
                            _IrsHar.IRSHARMIKTAR5 = row("SIPHARMIKTAR5").ToString
                            _IrsHar.IRSHAROZKOD = row("SIPHAROZKOD").ToString
                            _IrsHar.IRSHARPARTINO = row("SIPHARPARTINO").ToString
                            _IrsHar.IRSHARDOVKOD = row("SIPHARDOVKOD").ToString
                            _IrsHar.IRSHARKDVYUZ = row("SIPHARKDVYUZ").ToString
                            _IrsHar.IRSHARMASMER = row("SIPHARMASMER").ToString
                            _IrsHar.IRSHARISKYUZ1 = row("SIPHARISKYUZ1").ToString
                            _IrsHar.IRSHARISKYUZ2 = row("SIPHARISKYUZ2").ToString
                            _IrsHar.IRSHARISKYUZ3 = row("SIPHARISKYUZ3").ToString
                            _IrsHar.IRSHARISKYUZ4 = row("SIPHARISKYUZ4").ToString
                            _IrsHar.IRSHARISKYUZ5 = row("SIPHARISKYUZ5").ToString
                            _IrsHar.IRSHARFIYTIP = row("SIPHARFIYTIP").ToString
                            _IrsHar.IRSHAREBTAGR = row("SIPHAREBTAGR").ToString
                            _IrsHar.IRSHAREBTBOY = row("SIPHAREBTBOY").ToString
                            _IrsHar.IRSHAREBTEN = row("SIPHAREBTEN").ToString
                            _IrsHar.IRSHAREBTHCM = row("SIPHAREBTHCM").ToString
                            _IrsHar.IRSHAREBTYUK = row("SIPHAREBTYUK").ToString
                            _IrsHar.IRSHARKODTIP = row("SIPHARKODTIP").ToString
                            _IrsHar.IRSHARTIPI = txtIrsFisTip.EditValue
                            _IrsHar.IRSHARKDVMATRAH = row("SIPHARKDVMATRAH").ToString
                            _IrsHar.IRSHARKDVTUTAR = row("SIPHARKDVTUTAR").ToString
                            _IrsHar.IRSHARTOPLAMIND = row("SIPHARTOPLAMIND").ToString
                            ' IRSHARTOPLAMTUT and IRSHARTUTAR are both filled from the summed
                            ' SIPHARTUTAR column.
                            _IrsHar.IRSHARTOPLAMTUT = row("SIPHARTUTAR").ToString
                            _IrsHar.IRSHARDOVFIYAT = row("SIPHARDOVFIYAT").ToString
                            _IrsHar.IRSHARDOVKUR = row("SIPHARDOVKUR").ToString
                            _IrsHar.IRSHARDOVTUR = row("SIPHARDOVTUR").ToString
                            _IrsHar.IRSHARDOVTUTAR = row("SIPHARDOVTUTAR").ToString

                            _IrsHar.IRSHAROZDESKOD = row("SIPHAROZDESKOD").ToString
                            _IrsHar.IRSHARTUTAR = row("SIPHARTUTAR").ToString
                            _IrsHar.IRSHARFIYAT = row("SIPHARFIYAT").ToString
                            _IrsHar.IRSHARTAR = txtTarih.EditValue
                            _IrsHar.IRSHAREFATFLAG = txtBelgeTipi.EditValue
                            _IrsHar.IRSHARAMBALAJ = row("SIPHARAMBALAJ").ToString
                            _IrsHar.IRSHARAMBALAJMIK = row("SIPHARAMBALAJMIK").ToString
                    End Select
                    _IrsHarGrup.Add(_IrsHar)
                Next

                ' Header defaults. If the header row read below is missing, these empty strings,
                ' zeros and False values go into the model unchanged.
                Dim _IrsAdresNo As String = ""
                Dim _IrsFisAdr1 As String = ""
                Dim _IrsFisAdr2 As String = ""
                Dim _IrsFisAdr3 As String = ""
                Dim _IrsIl As String = ""
                Dim _IrsIlce As String = ""
                Dim _IrsUlke As String = ""
                Dim _IrsPostaKod As String = ""
                Dim _IrsIsYkodu As String = ""
                Dim _IrsAnaDepo As String = ""
                Dim _IrsPartiKod As String = ""
                Dim _IrsKdvDahil As Boolean = False
                Dim _IrsSevkNo As Integer = 0
                Dim _IrsMasrafMer As String = ""
                Dim _IrsSatinAlma As String = ""
                Dim _IrsHazirlayanKodu As String = ""
                Dim _IrsOnaylayan As String = ""
                Dim _IrsKontrolEden As String = ""
                Dim _IrsHazirlayanNot As String = ""
                Dim _IrsOnayNot As String = ""
                Dim _IrsKontrolNot As String = ""
                Dim _IrsHazirlayanTarih As Date
                Dim _IrsOnayTarih As String = Nothing
                Dim _IrsKontrolTarih As String = Nothing
                Dim _IrsDovizKodu As String = ""
                Dim _IrsDovizTuru As String = ""
                Dim _IrsDovizKuru As Decimal = 0.0
                Dim _IrsFisFatAdr1 As String = ""
                Dim _IrsFisFatAdr2 As String = ""
                Dim _IrsFisFatAdr3 As String = ""
                Dim _IrsFisFatAdrIl As String = ""
                Dim _IrsFisFatAdrIlce As String = ""
                Dim _IrsFisFatAdrPosta As String = ""
                Dim _IrsFisFatAdrTel As String = ""
                Dim _IrsFisFatAdrYetkili As String = ""
                Dim _IrsFisFatAdrUlke As String = ""
                Dim _IrsFisFatAdrNo As Integer = 0
                Dim _IrsAdresTasfiyeKodu As String = ""
                Dim _IrsAdresYetkili As String = ""
                Dim _IrsVerHesNo As String = ""
                Dim _IrsAdresTarih As String = ""
                Dim _IrsAdresTakipNo As String = ""
                Dim _sptTutarGrup As Decimal = 0
                Dim _sptOranGrup As Decimal = 0
                Dim _IrsFisSevkTelefon As String = ""
                Dim _IrsFisSevkYetkili As String = ""
                Dim _IrsFisKdvDahil As Boolean = False
                Dim _IrsFisTasKod As String = ""
                Dim _IrsFisTasimaUnvan As String = ""
                Dim _IrsFisVerKimTip As Integer = 0
                Dim _IrsFisVerKimNo As String = ""
                Dim _IrsFisTeslimEden As String = ""
                Dim _IrsFisSurucuKodu As String = ""
                Dim _IrsFisSurucuAd As String = ""
                Dim _IrsFisSurucuSoyad As String = ""
                Dim _IrsFisSurucuTCNo As String = ""
                Dim _IrsFisEPlaka As String = ""
                Dim _IrsFisEvrakNo2 As String = ""
                Dim _IrsFisEvrakNo1 As String = ""
                Dim _IrsFisEvrakNo3 As String = ""

                Select Case Modul
                    Case IrsModul.Teklif

                    Case IrsModul.SatinAlma

                    Case IrsModul.Siparis
                        ' Address, approval and currency data are read only from the first
                        ' qualifying header. The other selected headers contribute their lines but
                        ' not these fields.
                        cmd.CommandText = "select * from SIPFIS WITH(NOLOCK)  WHERE SIPFISREFNO='" & References(0) & "'"
                        dr = cmd.ExecuteReader()
                        If dr.Read() Then
                            _IrsAdresNo = dr("SIPFISADRESNO").ToString
                            _IrsFisAdr1 = dr("SIPFISADRES1").ToString
                            _IrsFisAdr2 = dr("SIPFISADRES2").ToString
                            _IrsFisAdr3 = dr("SIPFISADRES3").ToString
                            _IrsIl = dr("SIPFISIL").ToString
                            _IrsIlce = dr("SIPFISILCE").ToString
                            _IrsUlke = dr("SIPFISULKE").ToString
                            _IrsPostaKod = dr("SIPFISPOSTAKOD")
                            _IrsIsYkodu = dr("SIPFISISYKOD").ToString
                            _IrsAnaDepo = dr("SIPFISANADEPO").ToString
                            ' Any stored value other than "0" counts as KDV dahil.
                            _IrsKdvDahil = If(dr("SIPFISKDVDAHILFLAG").ToString = "0", False, True)
                            _IrsPartiKod = dr("SIPFISPARTIKOD").ToString
                            _IrsSevkNo = dr("SIPFISSEVNO").ToString
                            _IrsMasrafMer = dr("SIPFISMASMER").ToString
                            _IrsSatinAlma = dr("SIPFISSATKOD").ToString
                            _IrsHazirlayanKodu = dr("SIPFISHAZKOD").ToString
                            _IrsOnaylayan = dr("SIPFISONAYKOD").ToString
                            _IrsKontrolEden = dr("SIPFISKONTKOD").ToString
                            _IrsHazirlayanTarih = dr("SIPFISHAZTAR").ToString
                            _IrsKontrolTarih = CDate(dr("SIPFISKONTTAR").ToString)
                            _IrsOnayTarih = CDate(dr("SIPFISONAYTAR").ToString)
                            _IrsDovizKodu = dr("SIPFISDOVKOD").ToString
                            _IrsDovizKuru = dr("SIPFISDOVKUR").ToString
                            _IrsDovizTuru = dr("SIPFISDOVTUR").ToString
                            _IrsFisEvrakNo3 = dr("SIPFISACIKLAMA3").ToString
                            _IrsFisEvrakNo2 = dr("SIPFISACIKLAMA2").ToString
                            _IrsFisEvrakNo1 = dr("SIPFISACIKLAMA1").ToString
                            dr.Close()
                        Else
                            dr.Close()
                        End If

                        ' SIPFISTOPLAM rows act as a keyed list: each SPTKONU code fills one
                        ' variable. Codes not listed are ignored, and a later row with the same
                        ' code overwrites an earlier one.
                        cmd.CommandText = "SELECT * FROM " & Islemler.SirketName & "..SIPFISTOPLAM  WITH(NOLOCK) WHERE SPTREFNO ='" & References(0) & "'"

                        Dim datakdv As New SqlDataAdapter(cmd)
                        Dim dtkdv As New DataTable
                        datakdv.Fill(dtkdv)
                        For n = 0 To dtkdv.Rows.Count - 1
                            Dim _kod As Integer = dtkdv.Rows(n)("SPTKONU").ToString
                            Dim _aciklama1 As String = dtkdv.Rows(n)("SPTACIKLAMA1").ToString
                            Dim _tamsayi As String = dtkdv.Rows(n)("SPTTAMSAYI1").ToString
                            ' An empty SPTTUTAR or SPTORAN is read as 0 instead of being passed to
                            ' CDec.
                            Dim _sptTutar As Decimal = If(dtkdv.Rows(n)("SPTTUTAR").ToString = "", 0, CDec(dtkdv.Rows(n)("SPTTUTAR").ToString))
                            Dim _sptOran As Decimal = If(dtkdv.Rows(n)("SPTORAN").ToString = "", 0, CDec(dtkdv.Rows(n)("SPTORAN").ToString))

                            Select Case _kod
                                Case 85 : _IrsFisFatAdr1 = _aciklama1.ToString
                                Case 86 : _IrsFisFatAdr2 = _aciklama1.ToString
                                Case 87 : _IrsFisFatAdr3 = _aciklama1.ToString
                                Case 89 : _IrsFisFatAdrIl = _aciklama1.ToString
                                Case 90 : _IrsFisFatAdrIlce = _aciklama1.ToString
                                Case 91 : _IrsFisFatAdrPosta = _aciklama1.ToString
                                Case 84 : _IrsFisFatAdrTel = _aciklama1.ToString
                                Case 83 : _IrsFisFatAdrYetkili = _aciklama1.ToString
                                Case 88 : _IrsFisFatAdrUlke = _aciklama1.ToString
                                Case 80 : _IrsFisFatAdrNo = _tamsayi.ToString 'İrs. Alternatif Fatura Adres No
                                Case 92 : _IrsAdresTasfiyeKodu = _aciklama1.ToString 'İrs. Taşıma Kodu
                                Case 93 : _IrsAdresYetkili = _aciklama1.ToString 'İrs. Teslim Alan Yetkili
                                Case 94 : _IrsVerHesNo = _aciklama1.ToString 'İrs. Verilen Hesap No
                                ' A stored date in the year 1900 is treated as no date and becomes
                                ' an empty string. The header assignment later turns it back into
                                ' 01.01.1900.
                                Case 95 : _IrsAdresTarih = If(CDate(dtkdv.Rows(n)("SPTVADETAR").ToString.Trim).Year = 1900, "", CDate(dtkdv.Rows(n)("SPTVADETAR").ToString.Trim)) 'İrs. Alternatif Adres No tarihi
                                Case 96 : _IrsAdresTakipNo = _aciklama1.ToString 'İrs. Alternatif Adres No takip 
                                Case 31 : _sptTutarGrup = _sptTutar : _sptOranGrup = _sptOran
                                Case 82 : _IrsFisSevkTelefon = _aciklama1.ToString 'İrs. Sevk Teslim Alan Telefon
                                Case 81 : _IrsFisSevkYetkili = _aciklama1.ToString 'İrs. Sevk Teslim Alan Yetkili 
                                Case 63 : _IrsFisKdvDahil = _tamsayi 'Kdv Dahil
                                Case 6757 : _IrsFisTasKod = _aciklama1.ToString 'İrs. E. Taşıma Kodu
                                Case 6417 : _IrsFisTasimaUnvan = _aciklama1.ToString 'İrs. E. Taşıma Ünvanı
                                Case 6418 : _IrsFisVerKimTip = _tamsayi.ToString 'İrs. Verilen Kimlik/Fiş Tipi
                                Case 6419 : _IrsFisVerKimNo = _aciklama1.ToString 'İrs. Verilen Kimlik/Fiş No
                                Case 6753 : _IrsFisTeslimEden = _aciklama1.ToString 'İrs. Teslim Eden 
                                Case 6758 : _IrsFisSurucuKodu = _aciklama1.ToString 'İrs. Sürücü Kodu
                                Case 6421 : _IrsFisSurucuAd = _aciklama1.ToString 'İrs. Sürücü Adı
                                Case 6422 : _IrsFisSurucuSoyad = _aciklama1.ToString 'İrs. Sürücü Soyadı 
                                Case 6423 : _IrsFisSurucuTCNo = _aciklama1.ToString 'İrs. Sürücü TC No
                                Case 6424 : _IrsFisEPlaka = _aciklama1.ToString 'İrs. Araç Plaka
                            End Select
                        Next

                End Select

                _IrsFis.IRSFISACIKLAMA3 = txtNot.Text.Trim
                ' The teslimat editor holds a numeric key. An empty or missing value stores 0, and
                ' any other value goes through CInt.
                _IrsFis.IRSFISACIKLAMA2 = If(txtteslimatsekli.EditValue Is Nothing OrElse txtteslimatsekli.EditValue.ToString.Trim = "", 0, CInt(txtteslimatsekli.EditValue))
                _IrsFis.IRSFISACIKLAMA1 = txtodemesekli.Text.ToString.Trim
                _IrsFis.IRSFISOZKOD1 = txtOzKod1.Text.Trim
                _IrsFis.IRSFISOZKOD2 = txtOzKod2.Text.Trim
                _IrsFis.IRSFISOZKOD3 = txtOzKod3.Text.Trim
                _IrsFis.IRSFISCARKOD = txtCarKod.Text.Trim
                _IrsFis.IRSFISCARUNVAN = txtCarUnvan.Text.Trim
                _IrsFis.IRSFISVERDAIRE = txtVerDaire.Text.Trim
                _IrsFis.IRSFISVERHESNO = txtVerHesNo.Text.Trim
                _IrsFis.IRSFISEVRAKNO1 = txtEvrakNo.Text.Trim
                _IrsFis.IRSFISEVRAKNO2 = txtEvrakNo2.Text.Trim
                _IrsFis.IRSFISEVRAKNO3 = txtEvrakNo3.Text.Trim
                _IrsFis.IRSFISVADETAR = txtVadeTarihi.EditValue
                _IrsFis.IRSFISTAR = txtTarih.EditValue
                ' An empty fatura date is stored as 01.01.1900, the same placeholder date used for
                ' the alternative address date.
                _IrsFis.IRSFISFATTAR = If(txtFatTarih.EditValue Is Nothing, CDate("01.01.1900"), CDate(txtFatTarih.EditValue))
                _IrsFis.IRSFISFATURANO = txtFatEvrakNo.Text.Trim
                _IrsFis.IRSFISTCKIMLIKNO = txtTcKimlikNo.Text.Trim
                _IrsFis.IRSFISTIPI = txtIrsFisTip.Text.Trim
                _IrsFis.IRSFISKAYNAK = Modul

                _IrsFis.IRSHAREKET = _IrsHarGrup
                _IrsFis.IRSFISADRES1 = _IrsFisAdr1
                _IrsFis.IRSFISADRES2 = _IrsFisAdr2
                _IrsFis.IRSFISADRES3 = _IrsFisAdr3
                _IrsFis.IRSFISIL = _IrsIl
                _IrsFis.IRSFISILCE = _IrsIlce
                _IrsFis.IRSFISULKE = _IrsUlke
                _IrsFis.IRSFISADRESNO = _IrsAdresNo
                _IrsFis.IRSFISEFATFLAG = txtBelgeTipi.EditValue
                _IrsFis.IRSFISISYKOD = _IrsIsYkodu
                _IrsFis.IRSFISANADEPO = _IrsAnaDepo
                _IrsFis.IRSFISSEVNO = _IrsSevkNo
                ' A reference number of 0 is passed in with the new record. The number actually
                ' used is read back from the CreateIrsaliye result.
                _IrsFis.IRSFISREFNO = 0
                _IrsFis.IRSFISPOSTAKOD = _IrsPostaKod
                _IrsFis.IRSFISPARTIKOD = _IrsPartiKod
                _IrsFis.IRSFISKDVDAHILFLAG = _IrsKdvDahil
                _IrsFis.IRSFISMASMER = _IrsMasrafMer
                _IrsFis.IRSFISODEMEKOD = ""
                _IrsFis.IRSFISSATKOD = _IrsSatinAlma
                _IrsFis.IRSFISHAZKOD = _IrsHazirlayanKodu
                _IrsFis.IRSFISKONTKOD = _IrsKontrolEden
                _IrsFis.IRSFISHAZNOT = _IrsHazirlayanNot
                _IrsFis.IRSFISHAZTAR = _IrsHazirlayanTarih
                _IrsFis.IRSFISKONTNOT = _IrsKontrolNot
                _IrsFis.IRSFISONAYTAR = _IrsOnayTarih
                _IrsFis.IRSFISONAYKOD = _IrsOnaylayan
                _IrsFis.IRSFISKONTTAR = _IrsKontrolTarih
                _IrsFis.IRSFISONAYNOT = _IrsOnayNot
                ' The header totals are all set to zero here. Nothing in this method computes them
                ' from the lines.
                _IrsFis.IRSFISGENDOVTOP = 0
                _IrsFis.IRSFISDOVKOD = _IrsDovizKodu
                _IrsFis.IRSFISDOVTUR = _IrsDovizTuru
                _IrsFis.IRSFISDOVTAR = txtTarih.EditValue
                _IrsFis.IRSFISDOVKUR = _IrsDovizKuru
                _IrsFis.IRSFISGENINDTOP = 0
                _IrsFis.IRSFISGENTOPLAM = 0
                _IrsFis.IRSFISKDVMATRAHI = 0
                _IrsFis.IRSFISKDVTUTARI = 0
                _IrsFis.IRSFISGENMASTOP = 0

                ' Teslim Alan Grup
                _IrsFis.IRSFISADRSEVKTELEFON = _IrsFisSevkTelefon
                _IrsFis.IRSFISADRSEVKYETKILI = _IrsFisSevkYetkili
                ' Teslim Alan Grup

                ' Fatura Adres Grup
                _IrsFis.IRSFISFATADRNO = _IrsFisFatAdrNo
                _IrsFis.IRSFISFATADR1 = _IrsFisFatAdr1
                _IrsFis.IRSFISFATADR2 = _IrsFisFatAdr2
                _IrsFis.IRSFISFATADR3 = _IrsFisFatAdr3
                _IrsFis.IRSFISFATADRIL = _IrsFisFatAdrIl
                _IrsFis.IRSFISFATADRILCE = _IrsFisFatAdrIlce
                _IrsFis.IRSFISFATADRPOSTA = _IrsFisFatAdrPosta
                _IrsFis.IRSFISFATADRTELEFON = _IrsFisFatAdrTel
                _IrsFis.IRSFISFATADRULKE = _IrsFisFatAdrUlke
                _IrsFis.IRSFISFATADRYETKILI = _IrsFisFatAdrYetkili
                ' Fatura Adres Grup

                ' Elektronik İrsaliye Grup
                _IrsFis.IRSFISTASKOD = _IrsFisTasKod
                _IrsFis.IRSFISTASUNVAN = _IrsFisTasimaUnvan
                _IrsFis.IRSFISVERKIMTIP = _IrsFisVerKimTip
                _IrsFis.IRSFISVERKIMNO = _IrsFisVerKimNo
                _IrsFis.IRSFISTESLIMEDEN = _IrsFisTeslimEden
                _IrsFis.IRSFISSURUCUKODU = _IrsFisSurucuKodu
                _IrsFis.IRSFISSURUCUADI = _IrsFisSurucuAd
                _IrsFis.IRSFISSURUCUSOYADI = _IrsFisSurucuSoyad
                _IrsFis.IRSFISSURUCUTCNO = _IrsFisSurucuTCNo
                _IrsFis.IRSFISARACPLAKA = _IrsFisEPlaka
                ' Elektronik İrsaliye Grup

                ' Alternatif Adres Grup
                _IrsFis.IRSFISADRTASKOD = _IrsAdresTasfiyeKodu
                _IrsFis.IRSFISADRTASYETKILI = _IrsAdresYetkili
                _IrsFis.IRSFISADRVERHESNO = _IrsVerHesNo
                _IrsFis.IRSFISADRTARIH = If(_IrsAdresTarih = "" Or _IrsAdresTarih Is Nothing, CDate("01.01.1900").ToString, CDate(_IrsAdresTarih))
                _IrsFis.IRSFISADRTAKIPNO = _IrsAdresTakipNo
                ' Alternatif Adres Grup

                ' E Posta Grup
                _IrsFis.IRSFISEPOSTA = txtEposta.Text.Trim
                _IrsFis.IRSFISGONDERIMSEKLI = txtGonderimSekli.EditValue
                ' Only the hour and minute of the save moment are stored, for example "14:05".
                _IrsFis.IRSFISSAAT = Now().ToString("HH:mm")
                _IrsFis.IRSFISFATKONT = 1
                Dim TasFlagg As Integer = 0
                ' E Posta Grup

                cmd.CommandText = "SELECT TOP 1 IRSGENFTTIP FROM " & Islemler.MasterName & "..IRSGENFISTIP WHERE IRSGENFTNO='" & DefaultFisTip.ToString.Trim & "'"
                dr = cmd.ExecuteReader()
                If dr.Read() Then
                    TasFlagg = dr("IRSGENFTTIP").ToString
                    dr.Close()
                Else
                    dr.Close()
                End If
                _IrsFis.IRSFISGCFLAG = TasFlagg
                ' An empty toplam list is passed, since nothing in this method adds to
                ' IrsFisTopGrup.
                _IrsFis.IRSTOPLAM = IrsFisTopGrup

                _IrsFisGrup.Add(_IrsFis)

                ' Only the first result is used below, for both the stamped reference and the
                ' final message.
                Dim refno As List(Of ObredexCommon.Obredex.Data.Eta.Manage.ManageIrsaliye.Result) = IrsaliyeManager.CreateIrsaliye(Islemler.SirketName, _IrsFisGrup)

                ' Each source header gets the new irsaliye reference, its irsaliye flag set to 1
                ' and the irsaliye date in yyyyMMdd form. Info's filter on the irsaliye reference
                ' column then stops the header from being selected again.
                For Each Item In References
                    cmd.CommandText = "UPDATE " & Islemler.SirketName & "..SIPFIS SET SIPFISIRSREFNO='" & refno(0).RefNo & "',SIPFISIRSFLAG=1,SIPFISIRSTAR='" & CDate(txtTarih.EditValue).ToString("yyyyMMdd") & "' WHERE SIPFISREFNO='" & Item & "'"
                    cmd.ExecuteNonQuery()

                    If Modul = IrsModul.Siparis Then
                        ' Copies description rows stored under module 17 (the IrsModul.Siparis
                        ' value) with ACIKTIP '2', in item order. Each row is reinserted under
                        ' Moduller.İrsaliye and the new reference number, keeping its konu, tip,
                        ' kod, item number and detail.
                        cmd.CommandText = "SELECT * FROM " & Islemler.SirketName & "..ACIKLAMALAR WHERE ACIKREFNO='" & Item & "' AND ACIKMODUL='" & 17 & "' AND ACIKTIP='2' ORDER BY ACIKITEMNO"

                        Dim dt_Acik As New DataTable
                        Dim dt_AcikData As New SqlDataAdapter(cmd)
                        dt_AcikData.Fill(dt_Acik)
                        For i As Integer = 0 To dt_Acik.Rows.Count - 1
                            dt_Acik.Rows(i)("ACIKMODUL") = Moduller.İrsaliye
                            cmd.CommandText = "INSERT INTO " & Islemler.SirketName & "..ACIKLAMALAR (ACIKMODUL,ACIKKONU,ACIKTIP,ACIKKOD,ACIKREFNO, ACIKITEMNO,ACIKDETAY) VALUES (@ACIKMODUL,@ACIKKONU,@ACIKTIP,@ACIKKOD,@ACIKREFNO,@ACIKITEMNO,@ACIKDETAY)"
                            ' cmd is reused for every insert, so the parameters are cleared first.
                            ' Otherwise the same names would be added twice.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ACIKMODUL", dt_Acik.Rows(i)("ACIKMODUL").ToString.Trim)
                            cmd.Parameters.AddWithValue("@ACIKKONU", dt_Acik.Rows(i)("ACIKKONU").ToString)
                            cmd.Parameters.AddWithValue("@ACIKTIP", dt_Acik.Rows(i)("ACIKTIP").ToString)
                            cmd.Parameters.AddWithValue("@ACIKKOD", dt_Acik.Rows(i)("ACIKKOD").ToString)
                            cmd.Parameters.AddWithValue("@ACIKREFNO", refno(0).RefNo.ToString)
                            cmd.Parameters.AddWithValue("@ACIKITEMNO", dt_Acik.Rows(i)("ACIKITEMNO").ToString)
                            cmd.Parameters.AddWithValue("@ACIKDETAY", dt_Acik.Rows(i)("ACIKDETAY").ToString)
                            cmd.ExecuteNonQuery()
                            cmd.Parameters.Clear()
                        Next
                    End If
                Next

                ' The commit comes only after the irsaliye is created and every source header is
                ' updated. The success message shows the new reference and the EvrakNo1 returned
                ' by CreateIrsaliye.
                trans.Commit()
                Msg.Mesaj("İrs.Ref.No:" & refno(0).RefNo.ToString & vbNewLine & vbNewLine & "İrsaliye No:" & refno(0).EvrakNo1.ToString & vbNewLine & vbNewLine & "İrsaliyeleşme İşlemi Başarıyla Tamamlandı ...", False)
                bekle = False
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                Try
                    trans.Rollback()
                Catch exT As Exception

                End Try
                Msg.Hata(ex)
            End Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Button index 1 creates the TeslimatTip repository again on the same editor, the same call
    ''' made in Load. Other buttons do nothing.
    ''' </summary>
    Private Sub txtteslimatsekli_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtteslimatsekli.ButtonClick
        Try
            If e.Button.Index = 1 Then
                Dim LokupTeslimatEdit As New ObredexCommon.Obredex.Data.PrileZo.Repository.TeslimatTip(Islemler.Command, txtteslimatsekli)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the cari header titles for the irsaliye module and uses their Saha1 to Saha3 as the
    ''' captions of the three özel kod labels. Errors are reported through Msg.Hata.
    ''' </summary>
    Public Sub BaslikGetir()
        Try

            Dim TitleList As ObredexCommon.Obredex.Data.Eta.Titles = New ObredexCommon.Obredex.Data.Eta.Titles(Islemler.Command, ObredexCommon.Obredex.Enums.Moduller.İrsaliye)

            Dim cariStuff As ObredexCommon.Obredex.Data.Eta.Titles.IResult = TitleList.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.HeaderCari)
            lblOzkod1.Text = cariStuff.Saha1
            lblOzkod2.Text = cariStuff.Saha2
            lblOzkod3.Text = cariStuff.Saha3

            Dim irsaliyeStuff As ObredexCommon.Obredex.Data.Eta.Titles.IResult = TitleList.Islem(ObredexCommon.Obredex.Data.Eta.Titles.Type.HeaderIrs)

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Me.Close raises FormClosing, so unsaved edits still trigger the confirmation prompt.
    ''' </summary>
    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens FrmListOzkod for the first özel kod slot of the irsaliye module and takes the OzKod of
    ''' the first selected entry. The text change then marks the form as edited.
    ''' </summary>
    Private Sub txtOzKod1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzKod1.ButtonClick
        Try
            Dim Frm As New FrmListOzkod(1, Moduller.İrsaliye)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOzKod1.Text = Frm.Result(0).OzKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The first constructor argument selects the özel kod slot, here 2, to match txtOzKod2.
    ''' </summary>
    Private Sub txtOzKod2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzKod2.ButtonClick
        Try
            Dim Frm As New FrmListOzkod(2, Moduller.İrsaliye)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOzKod2.Text = Frm.Result(0).OzKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 3 matches txtOzKod3. Errors are shown through Msg.Hata, as in the other two pickers.
    ''' </summary>
    Private Sub txtOzKod3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtOzKod3.ButtonClick
        Try
            Dim Frm As New FrmListOzkod(3, Moduller.İrsaliye)
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOzKod3.Text = Frm.Result(0).OzKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
