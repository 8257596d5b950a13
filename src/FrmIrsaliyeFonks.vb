' YanTopla reacts to one cell change in the GridViewIrsaliyeKalem line grid and works only on that
' row. Depending on the column, it matches a typed stock, service, barcode, detail or lot code
' against the database. A found stock code usually goes to irsaliye_stokgetir, otherwise a list
' form lets the user pick. It fills a price from the price tables or from past STKHAR movements,
' then recalculates the linked quantity, price, currency price, rate and amount cells. It copies
' missing currency, rate, due date and depot values from the header controls, then calls
' irsaliye_alttoplam. All queries use the shared connection Baglan, and the shared flag YanBekle
' is cleared around many of its own cell writes and set back to True at the end and in the error
' handler.
Imports System.Data.SqlClient
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexComponents
Imports ObredexComponents.ToolBarButonlar
Imports ObredexFaturaForms
Imports ObredexForms
Imports ObredexCariForms
Imports ObredexStokForms


Partial Public Class FrmIrsaliye

    ''' <summary>
    ''' Reads every needed cell of the changed row once at the start. Later steps compare against
    ''' these snapshots (KalemKodTip, KalemStok, DovKodu, DovTur, KalemDepo, Kur) rather than
    ''' re-reading, except for vMiktar and the per-case reads in the recalculation.
    ''' </summary>
    Public Sub YanTopla(ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try


            Dim KalemKodTip As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARKODTIP").ToString.Trim
            Dim KalemStok As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARSTKKOD").ToString.Trim
            Dim KalemBarKod As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARBARKOD").ToString.Trim
            ' An empty numeric cell, including DBNull, which gives an empty string, reads as 0.
            ' Any other text goes through VB's implicit string-to-Decimal conversion, and text
            ' that is not a number raises an error that the outer Catch reports through Msg.Hata.
            Dim Miktar As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARMIKTAR").ToString.Trim = "", 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARMIKTAR").ToString.Trim)
            Dim Fiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARFIYAT").ToString.Trim = "", 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARFIYAT").ToString.Trim)
            Dim FiyatTip As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARFIYTIP").ToString.Trim
            Dim DovKodu As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKOD").ToString.Trim
            Dim DovTur As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVTUR").ToString.Trim
            Dim KalemDepo As String = GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDEPOKOD").ToString.Trim
            Dim Kur As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim = "", 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim)

            'DOVTUTAR=DOVFIYAT*Miktar
            'TUTAR=FIYAT*Miktar
            ''''Stok Kodu Kontrolu
            If e.Column.FieldName = "IRSHARSTKKOD" And KalemStok <> "" Then
                ' A code type of "0", "1" or empty treats the entry as a stock item, and "2"
                ' searches the HIZMET table instead. Any other type does nothing in this block.
                If KalemKodTip = "1" Or KalemKodTip = "0" Or KalemKodTip = "" Then
                    ' Each database block starts by closing Baglan if it is open and reopening it.
                    ' This way the block does not depend on how an earlier step left the shared
                    ' connection.
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Rdr As SqlDataReader = Nothing
                    Dim CmdCek As New SqlCommand
                    CmdCek.Connection = Baglan
                    ' Counts stock cards whose code and name, joined by a space, contain the
                    ' search text anywhere.
                    CmdCek.CommandText = "SELECT COUNT(*) FROM STKKART WITH(NOLOCK) WHERE STKKOD +' ' + STKCINSI LIKE '%' + @Ara + '%'"
                    ' The search is upper-cased and each '*' becomes a SQL '%' wildcard. For
                    ' example, typing VIDA*M6 matches any code-plus-name containing VIDA followed
                    ' somewhere later by M6.
                    CmdCek.Parameters.AddWithValue("@Ara", Replace(KalemStok.ToString.Trim.ToUpper, "*", "%"))
                    Dim StkCount As Integer = CmdCek.ExecuteScalar
                    If StkCount = 1 Then 'Aranan Stok Kodu Tek bir stok kodu ile  eşleşiyor ise Stok  getir
                        ' irsaliye_stokgetir receives the text as typed, not the STKKOD that
                        ' matched.
                        irsaliye_stokgetir(KalemStok)
                    Else
                        ' Both zero matches and several matches land here. The typed value is
                        ' tried in turn as a barcode, an OzelDetay detail code, a
                        ' BenzerUrunlerDetayi detail code and a lot number. The first hit is
                        ' written into its own column, and the stock list opens only if all four
                        ' miss.
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Baglan.Open()
                        CmdCek.Connection = Baglan
                        CmdCek.CommandText = "SELECT top 1 STKBARSTKKOD FROM STKBARKOD WITH(NOLOCK) WHERE STKBARKOD=@Deger"
                        ' @Ara stays in the parameter collection, and this CmdCek with both
                        ' parameters is reused for the next three queries, each of which reads
                        ' @Deger.
                        CmdCek.Parameters.AddWithValue("@Deger", e.Value.ToString.Trim)
                        Rdr = CmdCek.ExecuteReader
                        If Rdr.Read Then
                            ' The value is only moved into the barcode column here. Matching it to
                            ' a stock is left to the IRSHARBARKOD branch below when this method
                            ' runs for that column. The detail-code and lot hits work the same way
                            ' with their own columns.
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARBARKOD", e.Value.ToString)
                            Rdr.Close()
                        Else
                            Rdr.Close()
                            ' The detail type is concatenated into the SQL text as a literal,
                            ' while the typed value is bound through @Deger.
                            CmdCek.CommandText = "select TOP 1 STKDETSKOD from STKDETAY WITH(NOLOCK) WHERE STKDETTIP='" & Eta.StokDetayTip.OzelDetay & "' and STKDETBKOD=@Deger"
                            Rdr = CmdCek.ExecuteReader
                            If Rdr.Read Then
                                Rdr.Close()
                                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAROZDESKOD", e.Value.ToString)
                            Else
                                Rdr.Close()
                                CmdCek.CommandText = "select TOP 1 STKDETSKOD from STKDETAY WITH(NOLOCK) WHERE STKDETTIP='" & Eta.StokDetayTip.BenzerUrunlerDetayi & "' and STKDETBKOD=@Deger"
                                Rdr = CmdCek.ExecuteReader
                                If Rdr.Read Then
                                    Rdr.Close()
                                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARBENZERKOD", e.Value.ToString)
                                Else
                                    Rdr.Close()
                                    CmdCek.CommandText = "select TOP 1 PARTIKAYKOD from PARTI WITH(NOLOCK) WHERE PARTIKAYPROG='" & Eta.StokDetayTip.OzelDetay & "' and PARTIKOD=@Deger"
                                    Rdr = CmdCek.ExecuteReader
                                    If Rdr.Read Then
                                        Rdr.Close()
                                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARPARTINO", e.Value.ToString)
                                    Else
                                        Rdr.Close()
                                        ' The stock list opens pre-filtered with the typed text.
                                        ' On OK, only the first selected row's StkKod is used.
                                        Dim Frm As New FrmListStk(True)
                                        Frm.txtAra.Text = e.Value.ToString.Trim
                                        If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                            irsaliye_stokgetir(Frm.Result(0).StkKod)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                ElseIf KalemKodTip = "2" Then
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim CmdCek As New SqlCommand
                    CmdCek.Connection = Baglan
                    ' Uses the same wildcard and upper-casing rule as the stock search, applied to
                    ' HIZKOD plus HIZADI.
                    CmdCek.CommandText = "select count(*) FROM HIZMET WITH(NOLOCK) WHERE HIZKOD + ' ' +HIZADI LIKE '%' + @Ara +'%'"
                    CmdCek.Parameters.AddWithValue("@Ara", Replace(KalemStok.ToString.Trim.ToUpper, "*", "%"))
                    Dim f As Integer = CmdCek.ExecuteScalar
                    ' Exactly one matching service is filled in directly. None or several close
                    ' the connection and open the service list, and the chosen HizKod is written
                    ' back into IRSHARSTKKOD.
                    If f > 1 Or f = 0 Then
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Dim frm As New FrmListHizmet(True)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKKOD", frm.Result(0).HizKod)
                        End If
                    Else
                        ' Reuses the @Ara parameter already on CmdCek. With a count of exactly 1,
                        ' this TOP 1 returns that single match.
                        CmdCek.CommandText = "select top 1  HIZKOD,HIZADI,HIZBIRIM FROM HIZMET WITH(NOLOCK) WHERE HIZKOD + ' ' +HIZADI LIKE '%' + @Ara +'%'"
                        Dim Rdr As SqlDataReader = CmdCek.ExecuteReader
                        If Rdr.Read Then
                            ' Code type, code, name and unit are written together while YanBekle
                            ' is False, and it is set back to True afterwards.
                            YanBekle = False
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARKODTIP", "2")
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKKOD", Rdr.Item("HIZKOD").ToString.Trim)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKCINS", Rdr.Item("HIZADI").ToString.Trim)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKBRM", Rdr.Item("HIZBIRIM").ToString.Trim)
                            YanBekle = True
                            Rdr.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Else
                            Rdr.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Dim Frm As New FrmListHizmet(True)
                            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKKOD", Frm.Result(0).HizKod)
                            End If
                        End If

                    End If
                End If
            ElseIf KalemStok = "" Then
                ' This runs for any changed column when the row has no stock code. The code, name,
                ' unit and the five IRSHAREBT cells are all blanked, so editing, for example, the
                ' quantity of a row without a code still clears them.
                YanBekle = False
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKKOD", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKCINS", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARSTKBRM", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAREBTEN", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAREBTBOY", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAREBTYUK", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAREBTHCM", "")
                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHAREBTAGR", "")
                YanBekle = True
            End If
            ' An empty lot number is left alone, with no lookup.
            If e.Column.FieldName = "IRSHARPARTINO" Then
                If e.Value.ToString.Trim = "" Then
                Else
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Cmd As New SqlCommand
                    Cmd.Connection = Baglan
                    Dim Rdr As SqlDataReader = Nothing
                    ' Lots are searched with PARTIKAYPROG fixed to '1'. The matching record's
                    ' PARTIKAYKOD becomes the stock code passed to irsaliye_stokgetir.
                    Cmd.CommandText = "select TOP 1 PARTIKAYKOD from PARTI WITH(NOLOCK) WHERE PARTIKAYPROG='" & 1 & "' and PARTIKOD=@Deger"
                    Cmd.Parameters.AddWithValue("@Deger", e.Value.ToString.Trim)
                    Rdr = Cmd.ExecuteReader
                    If Rdr.Read Then
                        KalemStok = Rdr.Item("PARTIKAYKOD").ToString.Trim
                        Rdr.Close()
                        irsaliye_stokgetir(KalemStok)
                    Else
                        Rdr.Close()
                        ' With no hit, the lot list opens, and the chosen PartiKod replaces the
                        ' typed value in the same column. The row's stock is not changed within
                        ' this call.
                        Dim frm As New FrmListParti(True)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, e.Column, frm.Result(0).PartiKod)
                        End If
                    End If
                End If
            End If
            ' Follows the same pattern as the lot branch, but against STKDETAY rows of type
            ' BenzerUrunlerDetayi, whose STKDETSKOD is taken as the stock code.
            If e.Column.FieldName = "IRSHARBENZERKOD" Then
                If e.Value.ToString.Trim = "" Then
                Else
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Cmd As New SqlCommand
                    Cmd.Connection = Baglan
                    Dim Rdr As SqlDataReader = Nothing
                    Cmd.CommandText = "select TOP 1 STKDETSKOD from STKDETAY WITH(NOLOCK) WHERE STKDETTIP='" & Eta.StokDetayTip.BenzerUrunlerDetayi & "' and STKDETBKOD=@Deger"
                    ' The value is bound as entered, without Trim, here and in the OzelDetay
                    ' branch below.
                    Cmd.Parameters.AddWithValue("@Deger", e.Value.ToString)
                    Rdr = Cmd.ExecuteReader
                    If Rdr.Read Then
                        KalemStok = Rdr.Item("STKDETSKOD").ToString.Trim
                        Rdr.Close()
                        irsaliye_stokgetir(KalemStok)
                    Else
                        Rdr.Close()
                        ' The detail list form is opened for the same detail type, and on OK its
                        ' first DetayKod replaces the cell value.
                        Dim frm As New FrmListStkDet(Eta.StokDetayTip.BenzerUrunlerDetayi, True)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, e.Column, frm.Result(0).DetayKod)
                        End If
                    End If
                End If
            End If

            ' The same lookup again, for STKDETAY rows of type OzelDetay.
            If e.Column.FieldName = "IRSHAROZDESKOD" Then
                If e.Value.ToString.Trim = "" Then
                Else
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim Cmd As New SqlCommand
                    Cmd.Connection = Baglan
                    Dim Rdr As SqlDataReader = Nothing
                    Cmd.CommandText = "select TOP 1 STKDETSKOD from STKDETAY WITH(NOLOCK) WHERE STKDETTIP='" & Eta.StokDetayTip.OzelDetay & "' and STKDETBKOD=@Deger"
                    Cmd.Parameters.AddWithValue("@Deger", e.Value.ToString)
                    Rdr = Cmd.ExecuteReader
                    If Rdr.Read Then
                        KalemStok = Rdr.Item("STKDETSKOD").ToString.Trim
                        Rdr.Close()
                        irsaliye_stokgetir(KalemStok)
                    Else
                        Rdr.Close()
                        Dim frm As New FrmListStkDet(Eta.StokDetayTip.OzelDetay, True)
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, e.Column, frm.Result(0).DetayKod)
                        End If
                    End If
                End If
            End If
            ''''Barkod Kodu Kontrolu
            If e.Column.FieldName = "IRSHARBARKOD" And KalemBarKod <> "" Then

                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Cmd As New SqlCommand
                Cmd.Connection = Baglan
                ' When the row already has a stock code and is a stock line ("1" or empty type),
                ' the barcode table is searched with the upper-cased stock code text. Otherwise
                ' the newly entered value, upper-cased, is the key.
                If KalemStok <> "" And (KalemKodTip = "1" Or KalemKodTip = "") Then
                    Cmd.CommandText = "select top 1 * FROM STKBARKOD WITH(NOLOCK) WHERE STKBARKOD = @Barkod"
                    Cmd.Parameters.AddWithValue("@Barkod", KalemStok.ToString.ToUpper)
                Else
                    Cmd.CommandText = "select top 1 * FROM STKBARKOD WITH(NOLOCK) WHERE STKBARKOD = @Barkod"
                    Cmd.Parameters.AddWithValue("@Barkod", e.Value.ToString.ToUpper)
                End If
                Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                If Rdr.Read() Then
                    Dim StkKod As String = Rdr.Item("STKBARSTKKOD").ToString.Trim

                    YanBekle = False
                    ' The barcode cell is rewritten with the stored form, and the barcode's own
                    ' price type STKBARFIYTIP is copied into IRSHARFIYTIP.
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARBARKOD", Rdr.Item("STKBARKOD").ToString.Trim)
                    Dim Tip As String = Rdr.Item("STKBARFIYTIP").ToString.Trim
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYTIP", Tip)
                    YanBekle = True
                    ' The reader and connection are released before irsaliye_stokgetir runs with
                    ' the barcode's STKBARSTKKOD.
                    Rdr.Close() : If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    irsaliye_stokgetir(StkKod)
                Else
                    Rdr.Close()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    ' An unknown barcode only shows a message, and the cell keeps the typed value.
                    Msg.Mesaj("Belirtmiş Olduğunuz Barkod Kodu Tabloda Kayıtlı Değil ...", True)
                End If
            End If
            ''''Fiyat Tipi İle Fiyat Getirme
            If e.Column.FieldName.ToString.Trim = "IRSHARFIYTIP" Then
                ' And binds tighter than Or, so code type "1" always enters this block. An empty
                ' code type also needs a stock code and a price type. Every other case goes to the
                ' Else, which blanks IRSHARFIYTIP.
                If KalemKodTip = "1" Or KalemKodTip = "" And KalemStok <> "" And FiyatTip <> "" Then
                    Try
                        ' A numeric price type is normalised through Decimal, so "01" becomes "1"
                        ' to match STKFIYNO. A text code such as SA or YOA makes CDec throw and
                        ' sends control to the Catch below, as does any failure of the price
                        ' query.
                        FiyatTip = (CDec(FiyatTip) * 1).ToString
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Baglan.Open()
                        Dim Cmd As New SqlCommand
                        Cmd.Connection = Baglan
                        ' Selects the STKFIYAT price row joined to its STKFIYTIP entry. The VAT
                        ' rate is looked up by STKFIYKDVNO in the KDVKISIM table of the database
                        ' named by ObredexCommon.Islemler.MasterName, and is 0 when none is found.
                        Cmd.CommandText = "select STKFIYNO,STKFTFIYADI,STKFTFIYACK,STKFIYTUTAR,
        ISNULL((SELECT TOP 1 KDVKISORAN FROM " & ObredexCommon.Islemler.MasterName & "..KDVKISIM WHERE KDVKISNO=STKFIYKDVNO),0) AS KDV,STKFIYISKYUZ1,STKFIYISKYUZ2,STKFIYISKYUZ3,STKFIYISKYUZ4,STKFIYISKYUZ5,
        STKFIYDOVKOD,STKFIYDOVTUR from STKFIYAT 
        INNER JOIN STKFIYTIP ON STKFIYNO=STKFTFIYNO
        WHERE STKFIYSTKKOD=@StkKod AND STKFTFIYTIPI=@FiyTipi AND STKFIYNO=@FiyNo"
                        Cmd.Parameters.AddWithValue("@StkKod", KalemStok)
                        ' The price list type has to equal the header's txtIrsFisGcFlag text, and
                        ' the price number has to equal the normalised price type.
                        Cmd.Parameters.AddWithValue("@FiyTipi", txtIrsFisGcFlag.Text.Trim)
                        Cmd.Parameters.AddWithValue("@FiyNo", FiyatTip)
                        Dim Rdr As SqlDataReader = Cmd.ExecuteReader
                        If Rdr.Read Then
                            ' Price, VAT rate, the five discount rates and the currency code and
                            ' type are all copied from the one price row.
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", CDec(Rdr.Item("STKFIYTUTAR").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARKDVYUZ", CDec(Rdr.Item("KDV").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARISKYUZ1", CDec(Rdr.Item("STKFIYISKYUZ1").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARISKYUZ2", CDec(Rdr.Item("STKFIYISKYUZ2").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARISKYUZ3", CDec(Rdr.Item("STKFIYISKYUZ3").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARISKYUZ4", CDec(Rdr.Item("STKFIYISKYUZ4").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARISKYUZ5", CDec(Rdr.Item("STKFIYISKYUZ5").ToString))
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKOD", Rdr.Item("STKFIYDOVKOD").ToString)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVTUR", Rdr.Item("STKFIYDOVTUR").ToString)
                            ' A line without a quantity gets 1, written formatted with N2, and the
                            ' local Miktar follows.
                            If Miktar = 0 Then
                                GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARMIKTAR", CDec(1).ToString("N2"))
                                Miktar = 1
                            End If
                            Fiyat = CDec(Rdr.Item("STKFIYTUTAR").ToString.Trim)
                            Rdr.Close()
                        Else
                            Rdr.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            ' For a missing price number, a message is shown and Exit Sub skips
                            ' the recalculation, the header defaults and irsaliye_alttoplam.
                            Msg.Mesaj(FiyatTip & " Nolu Fiyat Bulunamadı ...", True)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        ' Each text code selects one query over past STKHAR rows of this stock,
                        ' all filtered to STKHAROZELFIS, STKHARDEPO and STKHARIADE equal to 0.
                        ' YOA, EUA and EPA take the average, minimum and maximum STKHARFIYAT of
                        ' STKHARGCFLAG 1 rows, and EUS and EPS take the minimum and maximum of
                        ' flag 2 rows.
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Baglan.Open()
                        Dim Cmd As New SqlCommand
                        Cmd.Connection = Baglan
                        Cmd.Parameters.AddWithValue("@StkKod", KalemStok)
                        Select Case FiyatTip
                            Case "YOA"
                                Cmd.CommandText = "select ISNULL(AVG(STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=1 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod"
                            Case "EUA"
                                Cmd.CommandText = "select ISNULL(MIN(STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=1 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod"
                            Case "EPA"
                                Cmd.CommandText = "select ISNULL(MAX(STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=1 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod"
                            Case "EUS"
                                Cmd.CommandText = "select ISNULL(MIN(STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=2 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod"
                            Case "EPS"
                                Cmd.CommandText = "select ISNULL(MAX(STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=2 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod"
                            Case "SA" 'Son Alis
                                ' SA and SS take the newest row's price for flag 1 and flag 2
                                ' respectively, ordered by STKHARTAR and then STKHARREFNO, both
                                ' descending.
                                Cmd.CommandText = "select TOP 1 ISNULL((STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=1 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod ORDER BY STKHARTAR DESC,STKHARREFNO DESC"
                            Case "SS"
                                Cmd.CommandText = "select TOP 1 ISNULL((STKHARFIYAT),0) from STKHAR WHERE STKHARGCFLAG=2 AND STKHAROZELFIS=0 AND STKHARDEPO=0 AND STKHARIADE=0 AND STKHARSTKKOD=@StkKod ORDER BY STKHARTAR DESC,STKHARREFNO DESC"
                        End Select
                        ' CommandText stays empty when the code matched no case.
                        If Cmd.CommandText.ToString.Trim <> "" Then
                            ' The aggregates return 0 through ISNULL when no rows match. The TOP 1
                            ' queries return no row, so ExecuteScalar gives Nothing and If turns
                            ' it into 0D. Either way the price becomes 0.
                            Fiyat = CDec(If(Cmd.ExecuteScalar, 0D).ToString.Trim)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", Fiyat)
                            If Miktar = 0 Then GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARMIKTAR", CDec(1))
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Else
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            ' An unmatched text code is ignored without a message. A numeric price
                            ' type reaching here means the price query path itself failed, so the
                            ' exception is rethrown to the outer Catch.
                            If IsNumeric(FiyatTip) Then Throw
                        End If
                    End Try

                Else
                    YanBekle = False
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYTIP", "")
                    YanBekle = True
                End If
            End If

            Dim Durum As String = e.Column.FieldName.ToString
            ' The quantity is read again from the grid, so a quantity of 1 set by the price-type
            ' step is already counted here.
            Dim vMiktar As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARMIKTAR").ToString.Trim = "", 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARMIKTAR").ToString.Trim)

            YanBekle = False
            ' Only the changed column drives the arithmetic. Each case derives the dependent cells
            ' from it and does not rewrite the changed cell itself.
            Select Case Durum
                Case "IRSHARMIKTAR"
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    Dim vKur As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim)
                    Dim vDovFiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT").ToString.Trim)
                    Dim vFiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARFIYAT").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARFIYAT").ToString.Trim)

                    ' The TL amount is price times the new quantity, and a zero quantity makes it
                    ' 0.
                    If Value <> 0 Then
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", vFiyat * Value)
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", 0D)
                    End If
                    ' With a currency price present, the currency amount, TL total and TL price
                    ' are rebuilt from it, overwriting the amount just set. For example, currency
                    ' price 10, rate 30 and quantity 4 give DOVTUTAR 40, TUTAR 1200 and FIYAT 300.
                    ' A rate of 0 makes FIYAT and TUTAR 0.
                    If vDovFiyat <> 0 Then
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVTUTAR", vDovFiyat * Value)
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", (vDovFiyat * vMiktar) * vKur)
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", vDovFiyat * vKur)
                    End If
                Case "IRSHARDOVFIYAT"
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    Dim vKur As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim)

                    ' Currency price 5 with quantity 3 gives DOVTUTAR 15, and with rate 20 the TL
                    ' price becomes 100 and the TL amount 300. A zero rate updates only the
                    ' currency amount, and a zero quantity or price sets it to 0.
                    If vMiktar <> 0 And Value <> 0 Then
                        Dim VDovTutar As Decimal = vMiktar * Value
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVTUTAR", VDovTutar)
                        If vKur <> 0 Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", Value * vKur)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", (Value * vKur) * vMiktar)
                        End If
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVTUTAR", 0D)
                    End If
                Case "IRSHARDOVTUTAR"
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    Dim vKur As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR").ToString.Trim)
                    If vMiktar <> 0 And Value <> 0 Then
                        ' This is the inverse of the previous case: currency amount 15 over
                        ' quantity 3 gives currency price 5. The non-zero quantity check keeps
                        ' this division from dividing by zero.
                        Dim VDovFiyat As Decimal = (Value / vMiktar)
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT", VDovFiyat)
                        If vKur <> 0 Then
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", VDovFiyat * vKur)
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", (VDovFiyat * vKur) * vMiktar)
                        End If
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT", 0D)
                    End If
                Case "IRSHARDOVKUR"
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    Dim VDovFiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT").ToString.Trim.Length = 0, 0, GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVFIYAT").ToString.Trim)
                    ' A new rate reprices the line only if quantity, rate and currency price are
                    ' all non-zero. For example, rate 20 and currency price 5 give FIYAT 100 and,
                    ' with quantity 3, TUTAR 300. Otherwise FIYAT is set to 0 and TUTAR is left
                    ' unchanged.
                    If vMiktar <> 0 And Value <> 0 And VDovFiyat <> 0 Then
                        Dim VFiyat As Decimal = Value * VDovFiyat
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", VFiyat)
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", VFiyat * vMiktar)
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", 0D)
                    End If
                Case "IRSHARFIYAT" 'YANTUTAR=FIYAT*MIKTAR
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    ' A zero quantity or a zero price sets the amount to 0.
                    If vMiktar <> 0 And Value <> 0 Then
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", vMiktar * Value)
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARTUTAR", 0D)
                    End If
                Case "IRSHARTUTAR"
                    Dim Value As Decimal = If(e.Value.ToString.Length = 0, 0, e.Value.ToString)
                    If vMiktar <> 0 And Value <> 0 Then
                        ' Entering a total back-computes the unit price, for example 250 over
                        ' quantity 4 gives 62.5. A zero quantity or zero total sets the price to
                        ' 0.
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", Value / vMiktar)
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARFIYAT", 0D)
                    End If
            End Select

            ''''DOVIZ KODU ATAMA
            If e.Column.FieldName = "IRSHARDOVKOD" Then
                ' The code is read back from the cell, and DBNull reads as empty, so a cleared
                ' code skips the rate lookup.
                DovKodu = If(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKOD").ToString = "" Or GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKOD") Is Nothing, "", GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKOD").ToString)
                If DovKodu <> "" Then
                    ' USD and EURO take UsdSatis and EuroSatis from the Detay of a new
                    ' DovizKurlari. Every other non-empty code gets rate 0.
                    Dim Doviz As New Obredex.Views.DovizKurlari
                    Select Case DovKodu
                        Case "USD"
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKUR", Doviz.Detay.UsdSatis)
                        Case "EURO"
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKUR", Doviz.Detay.EuroSatis)
                        Case Else 'TL ise
                            GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKUR", 0D)
                    End Select
                    ' Kur is re-read from the cell just written, so a 0 here is then replaced by
                    ' the header rate further down.
                    Kur = CDec(GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARDOVKUR"))
                End If
            End If
            ' A line without a due date inherits the header's txtIrsFisVadeTar value, if the
            ' header has one.
            If GridViewIrsaliyeKalem.GetRowCellValue(e.RowHandle, "IRSHARVADETAR").ToString.Trim = "" Then
                If txtIrsFisVadeTar.EditValue Is Nothing Then
                Else
                    YanBekle = True
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARVADETAR", txtIrsFisVadeTar.EditValue)
                End If
            End If

            ' Kur holds the rate read on entry, or the rate set by a currency code change above.
            ' Only a zero rate is replaced by the header rate.
            If Kur = 0 Then
                ' The header rate is compared as EditValue against 0 and is copied into the line
                ' cell only when it is non-zero.
                If txtIrsFisDovKur.EditValue = 0 Then
                Else
                    YanBekle = True
                    Kur = txtIrsFisDovKur.EditValue
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKUR", CDec(txtIrsFisDovKur.EditValue))
                    YanBekle = False
                End If
            End If

            ' An empty currency code, as read at the start or after the lookup above, is taken
            ' from the header txtIrsFisDovKod. An empty header leaves it empty.
            If DovKodu = "" Then
                If txtIrsFisDovKod.Text = "" Then
                Else
                    YanBekle = True
                    DovKodu = txtIrsFisDovKod.Text
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVKOD", txtIrsFisDovKod.Text)
                    YanBekle = False
                End If
            End If

            ' The currency type follows the same rule, filled from txtIrsFisDovTur only when both
            ' the line value is empty and the header has one.
            If DovTur = "" Then
                If txtIrsFisDovTur.Text = "" Then
                Else
                    YanBekle = True
                    DovTur = txtIrsFisDovTur.Text
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDOVTUR", txtIrsFisDovTur.Text)
                    YanBekle = False
                End If
            End If

            ' An empty depot is filled from the header's main depot, trimmed. This branch does not
            ' set YanBekle back to False.
            If KalemDepo = "" Then
                If txtIrsFisAnaDepo.Text = "" Then
                Else
                    YanBekle = True
                    KalemDepo = txtIrsFisAnaDepo.Text.Trim
                    GridViewIrsaliyeKalem.SetRowCellValue(e.RowHandle, "IRSHARDEPOKOD", txtIrsFisAnaDepo.Text.Trim)
                End If
            End If

            YanBekle = True
            ' irsaliye_alttoplam runs once, after all of this row's cells for the change have been
            ' written and YanBekle is True again.
            irsaliye_alttoplam()
        Catch ex As Exception
            ' Any failure is reported through Msg.Hata, including a non-numeric cell read at the
            ' start or a rethrown price query error, and YanBekle is restored to True.
            Msg.Hata(ex)
            YanBekle = True
        End Try

    End Sub



End Class
