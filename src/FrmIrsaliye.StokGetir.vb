' Fills the focused delivery-note line from a stock card, recomputes the note's foreign-currency
' totals, and sets the header exchange rate from a currency code. The stock lookup runs up to
' three queries in turn over the shared connection Baglan, reusing one command. It writes code,
' name, unit, KDV rate and dimensions into the focused row of GridViewIrsaliyeKalem, then
' refreshes the stock balance control. The totals routine walks every data row of the same grid
' and applies cascading line discounts, the header discount, optional OTV and KDV. It writes the
' sums to the currency total fields and a per-currency summary grid. Both routines clear the
' shared YanBekle flag while they work and set it back afterwards.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Calculate

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Koşul Fonksiyonları"
    ''' <summary>
    ''' Runs when focus leaves the currency code box. The codes USD and EURO take the matching
    ''' selling rate from a newly created DovizKurlari, any other non-empty code sets the rate to 0,
    ''' and an empty code leaves the current rate as it is.
    ''' </summary>
    Private Sub txtIrsFisDovKod_Leave(sender As Object, e As EventArgs) Handles txtIrsFisDovKod.Leave
        Try
            Dim _Kod As String = txtIrsFisDovKod.Text.Trim
            If _Kod = "" Then Exit Sub
            Dim _DovKurlar As New ObredexCommon.Obredex.Views.DovizKurlari
            Select Case _Kod
                Case "USD"
                    txtIrsFisDovKur.EditValue = _DovKurlar.Detay.UsdSatis
                Case "EURO"
                    txtIrsFisDovKur.EditValue = _DovKurlar.Detay.EuroSatis
                Case Else
                    txtIrsFisDovKur.EditValue = 0D
            End Select
        Catch ex As Exception
            ' If reading the rates fails, the rate is reset to 0 before the error is shown, so the
            ' box does not keep the previous code's rate.
            txtIrsFisDovKur.EditValue = 0D
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

#Region "ObredexIrsaliye Metodları "
    ''' <summary>
    ''' Looks up one stock card by code and copies its data into the focused grid row, then
    ''' refreshes UserStokBakiye1 for the same code.
    ''' </summary>
    Public Sub irsaliye_stokgetir(stkkod As String)
        Try
            'stok bilgilerini getir.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' Open throws on a connection that is already open, so the shared connection is closed
            ' just before this.
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            cmd.CommandText = "select top 1 STKKOD,STKCINSI,STKBIRIM,STKCALFLAG,STKGENKDVNO,STKBRM2CAR,STKBRM2BOL from STKKART WITH(NOLOCK) WHERE STKKOD=@STKKOD"
            ' A Nothing code is sent as an empty string, so the parameter always carries a value.
            cmd.Parameters.AddWithValue("@STKKOD", If(stkkod, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then


                Dim stkkdvno As Integer
                ' A card whose STKCALFLAG is "0" is rejected with a message. The focused row stays
                ' unchanged and the stock balance is not refreshed.
                If dr("STKCALFLAG").ToString.Trim = "0" Then
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("Seçmiş Olduğunuz Ürün Kartı Çalışma Durumu Kapalı Olarak İşaretlenmiş ...", True)
                    Exit Sub
                End If

                ' CInt throws on empty or non-numeric text here, which sends control to the Catch
                ' block.
                stkkdvno = CInt(dr("STKGENKDVNO").ToString.Trim)

                ' YanBekle is cleared only while the four cells are written and restored right
                ' after.
                YanBekle = False
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARKODTIP", "1")
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKKOD", dr("STKKOD").ToString.Trim)
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKCINS", dr("STKCINSI").ToString.Trim)
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKBRM", dr("STKBIRIM").ToString.Trim)
                YanBekle = True
                ' The reader must be closed before the same command runs again, since the
                ' connection can hold only one open reader.
                dr.Close()
                ' A KDV number of 0 uses the header KDV rate instead, formatted with N0, so 18
                ' becomes "18".
                If stkkdvno = 0 Then
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARKDVYUZ", CDec(txtIrsFisKdvOrani.Text.Trim).ToString("N0"))
                Else
                    'kdv numarasına ulaş kdv yüzdesini kalıma aktar
                    cmd.CommandText = "select KDVKISORAN from " & ObredexCommon.Islemler.MasterName & "..KDVKISIM WHERE KDVKISNO=@KDVKISNO"
                    ' Parameters are never cleared. @STKKOD stays in the collection and is what
                    ' the dimension query further down uses.
                    cmd.Parameters.AddWithValue("@KDVKISNO", CStr(stkkdvno))
                    dr = cmd.ExecuteReader
                    If dr.Read Then
                        GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARKDVYUZ", CDec(dr("KDVKISORAN")).ToString("N0"))
                        dr.Close()
                    Else
                        ' When no KDV row matches, the cell keeps whatever rate it already had.
                        dr.Close()

                    End If
                End If

                'ebatları açıp yapıştır.
                cmd.CommandText = "SELECT EBATMIK1,EBATMIK2,EBATMIK3,EBATMIK4,EBATMIK5,EBATMIK6,EBATMIK7 FROM EBATLAR WITH(NOLOCK) WHERE EBATMODUL=1 AND EBATKONU=1 AND EBATKOD=@STKKOD AND EBATSIRANO=1"
                ' Reads the first dimension record (EBATSIRANO 1) of module 1, topic 1 for this
                ' stock code, matched through the @STKKOD parameter added earlier.
                dr = cmd.ExecuteReader
                If dr.Read Then
                    YanBekle = False
                    ' Dimension columns 1 to 4 and 6 go to five cells as N3 text, so 12.5 becomes
                    ' "12.500" with the current culture's separators.
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTEN", CDec(dr("EBATMIK1")).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTBOY", CDec(dr("EBATMIK2")).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTYUK", CDec(dr("EBATMIK3")).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTHCM", CDec(dr("EBATMIK4")).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTAGR", CDec(dr("EBATMIK6")).ToString("N3"))
                    YanBekle = True
                    dr.Close()
                Else
                    ' With no dimension record, all five cells are set to zero so values from an
                    ' earlier stock do not stay in the row.
                    dr.Close()
                    YanBekle = False
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTEN", (0D).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTBOY", (0D).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTYUK", (0D).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTHCM", (0D).ToString("N3"))
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAREBTAGR", (0D).ToString("N3"))
                    YanBekle = True
                End If

                If Baglan.State = ConnectionState.Open Then Baglan.Close()

            Else
                ' An unknown code changes nothing in the row, but the balance control below is
                ' still refreshed with that code.
                dr.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            End If
            ' Runs after both the found and the not-found paths. It does not run after the
            ' inactive-card exit or after an error.
            UserStokBakiye1.Getir(stkkod)

        Catch ex As Exception
            ' Closing the connection also closes a reader left open on it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
            ' Restores the flag in case the failure happened while it was cleared.
            YanBekle = True
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes every foreign-currency total from the grid rows and rebinds the per-currency
    ''' summary grid.
    ''' </summary>
    Public Sub irsaliye_alttoplamDoviz()
        Try
            Dim SonToplam As Decimal = 0 'Mik * Bf * Kur
            Dim INDTOPLAM As Decimal = 0 'alt toplam * İsk % ler 
            Dim SONTOPMASK As Decimal = 0 'tüm iskontolardan sonra kalan tutar. ara toplam. otv eklenmeden hesaplanır.
            Dim GENELTOP As Decimal = 0
            Dim ISKTUTMASTER As Decimal = 0
            Dim IskTutar1 As Decimal = 0
            Dim IskTutar2 As Decimal = 0
            Dim IskTutar3 As Decimal = 0
            Dim IskTutar4 As Decimal = 0
            Dim IskTutar5 As Decimal = 0
            Dim SONSIRATUT As Decimal = 0
            Dim genelIsk As Decimal = 0
            Dim _GenelIskTutarDov As Decimal = 0
            Dim _DovTutar As Decimal = 0
            Dim _DovKur As Decimal = 0

            Dim _ToplamlarDOV As New Toplamlar
            Dim _DovList As New List(Of Toplamlar.DovValues)
            ' Header discount percentage, applied to each line after that line's own discounts.
            Dim _IsktutMasterDov As Decimal = txtIskontoYuzde.EditValue
            Dim _IskontoMasterDov As Decimal = 0
            For _i = 0 To GridViewIrsaliyeKalem.DataRowCount - 1
                ' Rows with no stock code are skipped entirely, and so are rows with code type
                ' "3". Neither adds to the totals or to the currency list.
                If GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARSTKKOD").ToString.Trim.Length = 0 Then Continue For
                If GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARKODTIP").ToString.Trim = "3" Then Continue For

                ' Empty cells count as 0. Non-numeric text throws and aborts the whole recompute
                ' before any total is written.
                Dim _Mik As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARMIKTAR").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARMIKTAR").ToString.Trim))
                Dim _DovFiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVFIYAT").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVFIYAT").ToString.Trim))
                _DovKur = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVKUR").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVKUR").ToString.Trim))
                Dim DurumKodu As String = GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARKODTIP").ToString.Trim

                Select Case DurumKodu
                    Case "1", "", "2"

                        ' The line amount is read from IRSHARDOVTUTAR, not computed from quantity
                        ' times price.
                        _DovTutar = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVTUTAR").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVTUTAR").ToString.Trim))
                        Dim OtvOran As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHAROTVORAN").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHAROTVORAN").ToString.Trim)) / 100
                        ' An empty line KDV rate falls back to the header rate. Both rates become
                        ' fractions, so 18 becomes 0.18.
                        Dim KdvOran As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARKDVYUZ").ToString.Trim = "", CDec(txtIrsFisKdvOrani.Text.Trim), CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARKDVYUZ").ToString.Trim)) / 100

                        Dim IskOtvTutar As Decimal = 0 'iskonto üzerinden hesaplanan otvTutarı
                        Dim SONKDVTUTAR As Decimal = 0
                        IskTutar1 = 0
                        IskTutar2 = 0
                        IskTutar3 = 0
                        IskTutar4 = 0
                        IskTutar5 = 0

                        Dim IskOran1 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ1").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ1").ToString.Trim) / 100)
                        Dim IskOran2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ2").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ2").ToString.Trim) / 100)
                        Dim IskOran3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ3").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ3").ToString.Trim) / 100)
                        Dim IskOran4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ4").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ4").ToString.Trim) / 100)
                        Dim IskOran5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ5").ToString.Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARISKYUZ5").ToString.Trim) / 100)
                        YanBekle = False
                        ' Discounts cascade, each taken from what the earlier ones left and
                        ' rounded to 2 places away from zero. For example, 1000 with 10% and then
                        ' 5% gives 100, then (1000 - 100) × 0.05 = 45, leaving 855.
                        If IskOran1 <> 0 Then IskTutar1 = Math.Round(_DovTutar * IskOran1, 2, MidpointRounding.AwayFromZero)
                        If IskOran2 <> 0 Then
                            If IskTutar1 <> 0 Then
                                IskTutar2 = Math.Round((_DovTutar - IskTutar1) * IskOran2, 2, MidpointRounding.AwayFromZero)
                            Else
                                IskTutar2 = Math.Round(_DovTutar * IskOran2, 2, MidpointRounding.AwayFromZero)
                            End If
                        End If
                        If IskOran3 <> 0 Then
                            Dim _BaseDov As Decimal = (_DovTutar - (IskTutar1 + IskTutar2))
                            IskTutar3 = Math.Round(_BaseDov * IskOran3, 2, MidpointRounding.AwayFromZero)
                        End If
                        If IskOran4 <> 0 Then
                            Dim _BaseDov As Decimal = (_DovTutar - (IskTutar1 + IskTutar2 + IskTutar3))
                            IskTutar4 = Math.Round(_BaseDov * IskOran4, 2, MidpointRounding.AwayFromZero)
                        End If
                        If IskOran5 <> 0 Then
                            Dim _BaseDov As Decimal = (_DovTutar - (IskTutar1 + IskTutar2 + IskTutar3 + IskTutar4))
                            IskTutar5 = Math.Round(_BaseDov * IskOran5, 2, MidpointRounding.AwayFromZero)
                        End If
                        INDTOPLAM += (IskTutar1 + IskTutar2 + IskTutar3 + IskTutar4 + IskTutar5)
                        genelIsk = IskTutar1 + IskTutar2 + IskTutar3 + IskTutar4 + IskTutar5
                        SONTOPMASK = (_DovTutar - (IskTutar1 + IskTutar2 + IskTutar3 + IskTutar4 + IskTutar5))
                        If _IsktutMasterDov <> 0 Then
                            ' The header discount is not rounded. Continuing the example with 2%,
                            ' 855 × 2 / 100 = 17.1 is added to the header discount sum, and 837.9
                            ' remains.
                            _GenelIskTutarDov = (SONTOPMASK * _IsktutMasterDov) / 100
                            _IskontoMasterDov += (SONTOPMASK * _IsktutMasterDov) / 100
                            SONTOPMASK -= ((SONTOPMASK * _IsktutMasterDov) / 100)  'Genel İsktan sonraki tutar.
                        End If
                        YanBekle = True
                        If txtIrsFisOtvFlag.Checked = True Then
                            ' IskOtvTutar is still 0 here, so this addition has no effect. The OTV
                            ' below is based on the amount after line discounts but before the
                            ' header discount.
                            SONTOPMASK += IskOtvTutar
                            IskOtvTutar = Math.Round((_DovTutar - (IskTutar1 + IskTutar2 + IskTutar3 + IskTutar4 + IskTutar5)) * OtvOran, 2, MidpointRounding.AwayFromZero)
                            ISKTUTMASTER += IskOtvTutar
                            SONTOPMASK += IskOtvTutar
                            ' KDV is not rounded. With the flag off, 837.9 × 0.18 = 150.822.
                            SONKDVTUTAR = SONTOPMASK * KdvOran
                            GENELTOP += SONTOPMASK
                        Else
                            ISKTUTMASTER = 0
                            SONKDVTUTAR = SONTOPMASK * KdvOran
                            GENELTOP += SONTOPMASK
                        End If

                        ' SonToplam sums the gross line amounts before any discount. SONSIRATUT
                        ' sums the KDV.
                        SonToplam += _DovTutar
                        SONSIRATUT += SONKDVTUTAR

                End Select

                ' Every row that was not skipped is added, including rows whose code type falls
                ' outside the Select above.
                _DovList.Add(New Toplamlar.DovValues With {.Miktar = _Mik, .DovFiyat = _DovFiyat, .DovKur = _DovKur, .DovKod = GridViewIrsaliyeKalem.GetRowCellValue(_i, "IRSHARDOVKOD").ToString.Trim})


            Next
            ' Shows the gross total. Below it come line plus header discounts, KDV, the grand
            ' total as net plus KDV, and the net total.
            IRSFISMALTOP2DOV.Text = SonToplam
            IRSFISINDTOPDOV.Text = INDTOPLAM + _IskontoMasterDov
            IRSFISKDVTUTARI2DOV.Text = SONSIRATUT
            IRSFISGENTOPLAM2DOV.Text = GENELTOP + SONSIRATUT
            IRSFISGENMASTOP2DOV.EditValue = GENELTOP

            ' The summary grid shows what CalculateDoviz builds from the collected rows, using the
            ' field names of the summary grid's columns.
            GridControl5.DataSource = _ToplamlarDOV.CalculateDoviz(_DovList, New Toplamlar.DovFieldName With {.DovKodFielName = colDovKod.FieldName, .DovKurFielName = colDovKur.FieldName, .DovTutarFielName = colDovTutar.FieldName})
            _DovList.Clear()

        Catch ex As Exception
            ' On an error, none of the total fields are updated, so they keep their previous
            ' values.
            Msg.Hata(ex)
        End Try

    End Sub

#End Region

#Region "Ürejn ve Kalemler Kuonusunda Kullanılan Çağırılan UI Bileşenleri"

#End Region


End Class
