' Recomputes every row of GridViewIrsaliyeKalem: price from foreign price and rate, five chained
' discounts, the discount total, VAT and amounts. It also handles lookup buttons that open a list
' dialog and copy its first result into a header editor or a cell of the focused grid row.
' YanBekle is raised around grid writes in YanTopla, and bekle decides whether closing the form or
' loading another record first asks for confirmation. Eski_Entegre and btnListe both end in
' eski_irsaliye, with the record reference found in IRSFIS by a stock or invoice reference, or
' picked from the list dialog. Most handlers report errors with Msg.Hata, while the item-code
' lookups and FormClosing swallow them.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports ObredexCommon
Imports ObredexCariForms
Imports ObredexStokForms
Imports ObredexFaturaForms
Imports ObredexComponents
Imports ObredexForms
Imports ObredexCommon.Obredex.Enums
Partial Public Class FrmIrsaliye
    ''' <summary>
    ''' Walks the data rows in order, reads each row's raw cells, derives price, discounts, VAT and
    ''' amounts, and writes them back into the same row. Nothing is accumulated across rows. An
    ''' exception on any row stops the rest of the pass.
    ''' </summary>
    Public Sub YanTopla()
        Try

            ' DataRowCount counts only data rows, so an empty grid skips the loop and writes
            ' nothing.
            For Satir As Integer = 0 To GridViewIrsaliyeKalem.DataRowCount - 1

                Dim Irs_Har_Stk_Kod As String = GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARSTKKOD").ToString.Trim

                Dim Miktar As Decimal = 0
                ' A DBNull cell reads as an empty string and becomes 0. Text that does not convert
                ' to Decimal throws, and the Catch then ends the whole pass at this row.
                Miktar = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARMIKTAR").ToString.Trim = "" Or
                                 GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARMIKTAR").ToString.Trim Is Nothing,
                                 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARMIKTAR").ToString.Trim, Decimal))

                Dim Fiyat As Decimal = 0
                Fiyat = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARFIYAT").ToString.Trim = "",
                              0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARFIYAT").ToString.Trim, Decimal))


                Dim Dov_Fiyat As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVFIYAT").ToString.Trim = "",
                              0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVFIYAT").ToString.Trim, Decimal))


                Dim Kur As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVKUR").ToString.Trim = "",
                              0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVKUR").ToString.Trim, Decimal))


                ' A row with a stock code but no rate of its own takes the header rate from
                ' txtIrsFisDovKur and stores it in the row. If the header has no value, Kur stays
                ' 0 and the currency branch below is skipped.
                If Kur = 0 And Irs_Har_Stk_Kod <> "" Then
                    If txtIrsFisDovKur.EditValue Is Nothing Then
                    Else
                        YanBekle = True
                        Kur = CType(txtIrsFisDovKur.EditValue, Decimal)
                        GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARDOVKUR", CType(txtIrsFisDovKur.EditValue, Decimal))
                        YanBekle = False
                    End If


                End If


                Dim Tutar As Decimal = 0
                Tutar = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARTUTAR").ToString.Trim = "",
                             0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARTUTAR").ToString.Trim, Decimal))

                Dim Dov_Tutar As Decimal = 0
                Dov_Tutar = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVTUTAR").ToString.Trim = "",
                             0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVTUTAR").ToString.Trim, Decimal))


                Dim KDV_Yuzde As Decimal = 0
                KDV_Yuzde = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARKDVYUZ").ToString.Trim = "",
                               0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARKDVYUZ").ToString.Trim, Decimal))

                Dim Isk_Yuz_1 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ1").ToString.Trim = "", 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ1").ToString.Trim, Decimal))
                Dim Isk_Yuz_2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ2").ToString.Trim = "", 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ2").ToString.Trim, Decimal))
                Dim Isk_Yuz_3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ3").ToString.Trim = "", 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ3").ToString.Trim, Decimal))
                Dim Isk_Yuz_4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ4").ToString.Trim = "", 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ4").ToString.Trim, Decimal))
                Dim Isk_Yuz_5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ5").ToString.Trim = "", 0, CType(GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARISKYUZ5").ToString.Trim, Decimal))

                Dim Dov_Kod As String = GridViewIrsaliyeKalem.GetRowCellValue(Satir, "IRSHARDOVKOD").ToString.Trim

                Dim Isk_Tut_1 As Decimal = 0
                Dim Isk_Tut_2 As Decimal = 0
                Dim Isk_Tut_3 As Decimal = 0
                Dim Isk_Tut_4 As Decimal = 0
                Dim Isk_Tut_5 As Decimal = 0

                Dim Altoplam As Decimal = 0

                ' The local price is derived only when a currency code, a rate and a foreign price
                ' are all present. For example, a foreign price of 10 at a rate of 32.5 gives 325,
                ' and a quantity of 4 stores a foreign amount of 40.
                If Dov_Kod <> "" And Kur <> 0 And Dov_Fiyat <> 0 Then

                    Fiyat = Dov_Fiyat * Kur
                    GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARFIYAT", Fiyat)
                    GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARDOVTUTAR", Dov_Fiyat * Miktar)

                End If

                ' The amount is always rebuilt from quantity times price, so the IRSHARTUTAR value
                ' read above is overwritten. For example, 4 × 325 gives 1300.
                Tutar = Miktar * Fiyat


                ' A discount amount cell is written on every pass. A cleared percentage writes 0
                ' to its cell, and it counts as 0 in Altoplam and in VAT.
                If Isk_Yuz_1 <> 0 Then

                    ' Each discount is rounded to 2 decimals with halves going away from zero, so
                    ' 0.125 becomes 0.13. For example, on 1000 a first discount of 10% gives 100.
                    Isk_Tut_1 = Math.Round((Tutar * Isk_Yuz_1) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARISKYTUT1", Isk_Tut_1)
                YanBekle = False

                ' Continuing the example, a 5% second discount is taken on 1000 − 100 = 900, which
                ' gives 45.
                If Isk_Yuz_2 <> 0 Then
                    'Diğer İskonto yüzdeleri 1. iskonto hariç kalan tutar üzerinden yapılmakta.
                    Isk_Tut_2 = Math.Round(((Tutar - Isk_Tut_1) * Isk_Yuz_2) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARISKYTUT2", Isk_Tut_2)
                YanBekle = False

                If Isk_Yuz_3 <> 0 Then

                    ' The third discount applies to what remains after the first two. With 2% on
                    ' 1000 − 145 = 855, it gives 17.10.
                    Isk_Tut_3 = Math.Round(((Tutar - (Isk_Tut_1 + Isk_Tut_2)) * Isk_Yuz_3) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARISKYTUT3", Isk_Tut_3)
                YanBekle = False

                If Isk_Yuz_4 <> 0 Then

                    ' The fourth and fifth discounts follow the same chain, each on the amount
                    ' left after all earlier discounts.
                    Isk_Tut_4 = Math.Round(((Tutar - (Isk_Tut_1 + Isk_Tut_2 + Isk_Tut_3)) * Isk_Yuz_4) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARISKYTUT4", Isk_Tut_4)
                YanBekle = False

                If Isk_Yuz_5 <> 0 Then

                    Isk_Tut_5 = Math.Round(((Tutar - (Isk_Tut_1 + Isk_Tut_2 + Isk_Tut_3 + Isk_Tut_4)) * Isk_Yuz_5) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARISKYTUT5", Isk_Tut_5)
                YanBekle = False

                ' Altoplam is the total of the five discount amounts and does not include the line
                ' amount. Tutar is computed again the same way as before, because Fiyat does not
                ' change in between.
                Altoplam = Isk_Tut_1 + Isk_Tut_2 + Isk_Tut_3 + Isk_Tut_4 + Isk_Tut_5
                Tutar = Miktar * Fiyat
                ' The foreign amount is rewritten from the foreign price on every pass, so a row
                ' without a foreign price gets 0 here.
                Dov_Tutar = Miktar * Dov_Fiyat

                YanBekle = True
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARTOPLAMIND", Altoplam)
                ' VAT is taken on the amount after discounts and is not rounded. For example,
                ' (1000 − 145) × 18 / 100 gives 153.9.
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARKDVTUTAR", ((Tutar - Altoplam) * KDV_Yuzde / 100))


                ' IRSHARTUTAR keeps the gross amount before discounts, and IRSHARTOPLAMIND holds
                ' the discount total, so the net amount is their difference.
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARTUTAR", Tutar)
                GridViewIrsaliyeKalem.SetRowCellValue(Satir, "IRSHARDOVTUTAR", Dov_Tutar)
                YanBekle = False

            Next


        Catch ex As Exception
            ' The flag is cleared here because an exception between a True and its matching False
            ' would otherwise leave it set.
            YanBekle = False
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first picked carrier into the header. Its tax number wins over its national ID:
    ''' type index 0 is used for the tax number and index 1 for the ID. If both are empty, the type
    ''' and number editors keep their previous values.
    ''' </summary>
    Private Sub txtTasiyiciKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTasiyiciKod.ButtonClick
        Try
            Dim frm As New FrmListTasiyici(True)
            If frm.ShowDialog = DialogResult.OK Then
                txtTasiyiciKod.Text = frm.Result(0).TasKod
                txtTasiyiciUnvan.Text = frm.Result(0).TasUnvan
                If frm.Result(0).TasVerHesNo <> "" Then
                    txtVergiKimlikTipi.SelectedIndex = 0
                    txtVergiKimlikNo.Text = frm.Result(0).TasVerHesNo
                ElseIf frm.Result(0).TasTcKimlikNo <> "" Then
                    txtVergiKimlikTipi.SelectedIndex = 1
                    txtVergiKimlikNo.Text = frm.Result(0).TasTcKimlikNo
                End If
                ' The plate is overwritten from the carrier, and the driver and plate lookups also
                ' write txtAracPlaka, so the last lookup used decides the plate.
                txtAracPlaka.Text = frm.Result(0).TasEkChar1
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the driver's name, surname and ID number from the first picked row and replaces the
    ''' plate with the driver's vehicle plate.
    ''' </summary>
    Private Sub txtSurucuKodu_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSurucuKodu.ButtonClick
        Try
            Dim frm As New FrmListSurucu(True)
            If frm.ShowDialog = DialogResult.OK Then
                txtSurucuKodu.Text = frm.Result(0).Surucukod
                txtSurucuAdi.Text = frm.Result(0).SurucuAdi
                txtSurucuSoyadı.Text = frm.Result(0).SurucuSoyadi
                txtSurucuTcNo.Text = frm.Result(0).SurucuKimlikNo
                txtAracPlaka.Text = frm.Result(0).SurucuAracPlaka
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtAracPlaka_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAracPlaka.ButtonClick
        Try
            Dim frm As New FrmListAracPlaka(True)
            If frm.ShowDialog = DialogResult.OK Then
                txtAracPlaka.Text = frm.Result(0).AracPlaka
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the record linked to a stock or invoice record and loads it through eski_irsaliye.
    ''' </summary>
    Public Sub Eski_Entegre(ByVal id As Integer, modul As Moduller)
        Try

            ' The connection is closed first, if open, so that Open is always called on a closed
            ' connection and does not throw.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()


            Dim Cmd_Entegre As New SqlCommand
            Cmd_Entegre.Connection = Baglan

            Dim kriter As String = ""

            ' Stok matches on IRSFISSTKREFNO and Fatura on IRSFISFATREFNO. Only these fixed column
            ' names are joined into the SQL, while the id itself is bound as a parameter.
            Select Case modul


                'Gelecek 1. Kayıt Irsaliyeye
                Case Moduller.Stok
                    kriter = "IRSFISSTKREFNO"

                Case Moduller.Fatura
                    kriter = "IRSFISFATREFNO"


            End Select

            Cmd_Entegre.CommandText = "SELECT IRSFISREFNO FROM IRSFIS WITH(NOLOCK) " _
                    & "WHERE " & kriter & "=@id"
            Cmd_Entegre.Parameters.AddWithValue("@id", CStr(id))

            ' ExecuteScalar returns the first column of the first row. If no row matches, the call
            ' on the missing value throws, Msg.Hata reports it, and eski_irsaliye is not called.
            Dim ID_ As Integer = CType(Cmd_Entegre.ExecuteScalar.ToString, Integer)

            eski_irsaliye(ID_)


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors while picking the customer are reported with a message.
    ''' </summary>
    Private Sub txtirsfiscarunvan_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisCarUnvan.ButtonClick
        Try
            Dim frm As New FrmListCarKart(True)
            If frm.ShowDialog = DialogResult.OK Then
                ' Only the customer code is passed on, and irsaliye_carigetir fills the rest of
                ' the customer data from it.
                irsaliye_carigetir(frm.Result(0).CarKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub stkkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles stkkod.ButtonClick
        Try
            ' The row's code type decides which list opens. An empty type or "1" opens the stock
            ' list and "2" opens the service list. Any other type does nothing, and errors here
            ' are silently ignored.
            If GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "" Or GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "1" Then
                Dim frm As New FrmListStk(True)
                If frm.ShowDialog = DialogResult.OK Then
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKKOD", frm.Result(0).StkKod)
                End If
            ElseIf GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "2" Then
                Dim frm As New FrmListHizmet(True)
                If frm.ShowDialog = DialogResult.OK Then
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKKOD", frm.Result(0).HizKod)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Always opens the stock list whatever the row's code type, and writes only the code into the
    ''' focused row. Errors are ignored.
    ''' </summary>
    Private Sub stkcinsi_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles stkcinsi.ButtonClick
        Try
            Dim Frm As New FrmListStk(True)
            If Frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKKOD", Frm.Result(0).StkKod)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub depokod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles depokod.ButtonClick
        Try
            Dim frm As New FrmListDepo()
            If frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARDEPOKOD", frm.Result(0).DepKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub masmer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles masmer.ButtonClick
        Try
            Dim frm As New FrmListMasMer
            If frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARMASMER", frm.Result(0).MasMerKod.Trim())
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub dovizkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles dovizkod.ButtonClick
        Try
            Dim Frm As New FrmListDovizKod()
            If Frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARDOVKOD", Frm.Result(0).DovKod.ToString.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub doviztur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles doviztur.ButtonClick
        Try
            Dim Frm As New FrmListDovizTur()
            If Frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARDOVTUR", Frm.Result(0).DovTurKod.ToString.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub kdv_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles kdv.ButtonClick
        Try
            Dim Frm As New FrmListKDV()
            If Frm.ShowDialog = DialogResult.OK Then
                ' The rate is stored as trimmed text, and YanTopla converts it back to Decimal
                ' when it recomputes the row.
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARKDVYUZ", Frm.Result(0).KdvOran.ToString.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub saticikod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles saticikod.ButtonClick
        Try
            Dim Frm As New FrmListSatici()
            If Frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSATKOD", Frm.Result(0).SatKod.ToString.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub parti_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles parti.ButtonClick
        Try
            Dim Frm As New FrmListParti(True)
            If Frm.ShowDialog = DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARPARTINO", Frm.Result(0).PartiKod.ToString.Trim)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Serves three header editors at once. Each editor's Tag must convert to an Integer, which
    ''' selects the code group in FrmListOzkod, and the chosen code goes back into the editor that
    ''' was clicked.
    ''' </summary>
    Private Sub IRSFISOZKOD1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisOzKod1.ButtonClick, txtIrsFisOzKod2.ButtonClick, txtIrsFisOzKod3.ButtonClick
        Try
            Dim frm As New FrmListOzkod(CType(TryCast(sender, ButtonEdit).Tag, Integer), Moduller.Irsaliye)

            If frm.ShowDialog = DialogResult.OK Then
                TryCast(sender, ButtonEdit).Text = frm.Result(0).OzKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISULKE_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub IRSFISIL_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub IRSFISILCE_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    Private Sub IRSFISDOVKOD_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            Dim Frm As New FrmListDovizKod()
            If Frm.ShowDialog = DialogResult.OK Then
                txtIrsFisDovKod.Text = Frm.Result(0).DovKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISDOVTUR_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        Try
            Dim Frm As New FrmListDovizTur()
            If Frm.ShowDialog = DialogResult.OK Then
                txtIrsFisDovTur.Text = Frm.Result(0).DovTurKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISDOVKUR_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

    End Sub

    ''' <summary>
    ''' The header VAT rate is set through EditValue rather than Text, so the editor keeps the
    ''' numeric value from the list.
    ''' </summary>
    Private Sub IRSFISKDVORANI_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisKdvOrani.ButtonClick
        Try
            Dim Frm As New FrmListKDV
            If Frm.ShowDialog = DialogResult.OK Then
                txtIrsFisKdvOrani.EditValue = Frm.Result(0).KdvOran
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation only while bekle is set. Any answer other than OK cancels the close.
    ''' If an exception occurs, it is swallowed and e.Cancel keeps whatever value it had at that
    ''' point.
    ''' </summary>
    Private Sub FrmIrsaliye_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If bekle Then
                If Msg.Sor("Ekrandaki Bilgi Kayıt Edilmemiş ..." & vbNewLine &
                         "Yinede Pencereyi Kapatmak İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                    e.Cancel = False
                Else
                    e.Cancel = True
                End If
            Else
                e.Cancel = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The preparer, checker and approver editors share this handler and the seller list. The
    ''' picked seller code is written into whichever editor raised the click.
    ''' </summary>
    Private Sub txtHazKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisHazKod.ButtonClick, txtIrsFisKontKod.ButtonClick, txtIrsFisOnayKod.ButtonClick
        Try
            Dim frm As New FrmListSatici()

            If frm.ShowDialog = DialogResult.OK Then
                TryCast(sender, ButtonEdit).Text = frm.Result(0).SatKod
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListe.ItemClick
        Try


            ' The permission check runs before the list opens, and a denied check ends the handler
            ' without showing anything.
            If Not Yetki.Irsaliye(Yetki.Irsaliye.Liste_Acilsin_Mi, True) Then Exit Sub

            Dim frm As New FrmListIrsaliye(True, FrmListIrsaliye.Gc.Tumu)

            If frm.ShowDialog = DialogResult.OK Then

                ' With unsaved data, anything other than OK keeps the current record and discards
                ' the selection made in the list.
                If bekle Then
                    If Not Msg.Sor(Msg.AskAdd, False) = DialogResult.OK Then Exit Sub
                End If

                ' Only the first selected row is loaded, by its reference number.
                eski_irsaliye(frm.IResult(0).RefNo)


            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


End Class
