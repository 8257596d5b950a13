' Handles the events that fill the form's header editors and edit its line grid,
' GridViewIrsaliyeKalem. Header lookups open list dialogs for customers, addresses and currency
' codes, then copy the chosen record's fields into the editors. The typed customer code path runs
' a COUNT query on the Baglan connection. A single match is resolved directly; zero or several
' matches fall back to the customer list, and both routes end in irsaliye_carigetir. Line tools
' insert, delete, move, copy, paste, import and export grid rows. Degistir pushes one header value
' into a column of every grid row that has a stock code, after the user confirms.
Imports ObredexCariForms
Imports System.Data.SqlClient
Imports ObredexForms
Imports ObredexCommon
Imports ObredexStokForms
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shared by the benzer and ozdes editors. The focused grid column picks the detail type:
    ''' IRSHAROZDESKOD lists identical products of the row's stock code and IRSHARBENZERKOD lists
    ''' similar ones. Only the first returned detail (Result.Item(0)) is written back, into the same
    ''' focused column.
    ''' </summary>
    Private Sub benzer_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles benzer.ButtonClick, ozdes.ButtonClick
        Try
            Dim kolon As String = GridViewIrsaliyeKalem.FocusedColumn.FieldName
            Dim kod As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim
            Dim tip As ObredexCommon.Obredex.Enums.Eta.StokDetayTip
            If kolon = "IRSHAROZDESKOD" Then
                tip = ObredexCommon.Obredex.Enums.Eta.StokDetayTip.ÖzdeşÜrün
            ElseIf kolon = "IRSHARBENZERKOD" Then
                tip = ObredexCommon.Obredex.Enums.Eta.StokDetayTip.BenzerÜrün
            End If
            Dim frm As New FrmListStkDet(kod, tip, True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue(kolon, frm.Result.Item(0).DetayKod.ToString)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only button index 1 does anything. It opens the address list for the current customer and
    ''' copies the chosen address into the shipment editors.
    ''' </summary>
    Private Sub txtSevkAdresNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSevkAdresNo.ButtonClick
        Try
            If e.Button.Index = 1 Then
                ' The customer code is passed to the address list, so without one there is nothing
                ' to list and the handler stops with a message.
                If txtIrsFisCarKod.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Cari Seçimi Yapınız ...", True)
                    Exit Sub
                End If
                Dim frm As New FrmListCarAdres(txtIrsFisCarKod.Text.Trim, ObredexCommon.Obredex.Enums.Moduller.Fatura)
                If frm.ShowDialog() = DialogResult.OK Then
                    ' Adrbekle is True only during the EditValue assignment and is reset right
                    ' after it. Code that reads it while that change is being handled sees True,
                    ' and afterwards it sees False.
                    Adrbekle = True
                    txtSevkAdresNo.EditValue = frm.IResult.ADRTIP
                    Adrbekle = False
                    ' The remaining fields come straight from the chosen address: three address
                    ' lines, country, province, district, postal code, the first phone number and
                    ' the contact person.
                    txtSevkAdres.Text = frm.IResult.ADRADRES1
                    txtSevkAdres2.Text = frm.IResult.ADRADRES2
                    txtSevkAdres3.Text = frm.IResult.ADRADRES3
                    txtSevkUlke.Text = frm.IResult.ADRULKE
                    txtSevkIl.Text = frm.IResult.ADRIL
                    txtSevkIlce.Text = frm.IResult.ADRILCE
                    txtSevkPostaKodu.Text = frm.IResult.ADRPOSTAKOD
                    txtSevkAdrTelNo.Text = frm.IResult.ADRTEL1
                    txtSevkYetkili.Text = frm.IResult.ADRYETKILI
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the shipment-address handler, with the same customer check and Moduller.Fatura
    ''' list, but fills the txtFat* editors instead.
    ''' </summary>
    Private Sub txtFatAdresNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFatAdresNo.ButtonClick
        Try
            If e.Button.Index = 1 Then
                If txtIrsFisCarKod.Text.Trim = "" Then
                    Msg.Mesaj("Lütfen Cari Seçimi Yapınız ...", True)
                    Exit Sub
                End If
                Dim frm As New FrmListCarAdres(txtIrsFisCarKod.Text.Trim, ObredexCommon.Obredex.Enums.Moduller.Fatura)
                If frm.ShowDialog() = DialogResult.OK Then
                    Adrbekle = True
                    txtFatAdresNo.EditValue = frm.IResult.ADRTIP
                    Adrbekle = False
                    txtFatAdr1.Text = frm.IResult.ADRADRES1
                    txtFatAdr2.Text = frm.IResult.ADRADRES2
                    txtFatAdr3.Text = frm.IResult.ADRADRES3
                    txtFatAdrUlke.Text = frm.IResult.ADRULKE
                    txtFatAdrIl.Text = frm.IResult.ADRIL
                    txtFatAdrIlce.Text = frm.IResult.ADRILCE
                    txtFatPostaKodu.Text = frm.IResult.ADRPOSTAKOD
                    txtFatAdrTelNo.Text = frm.IResult.ADRTEL1
                    txtFatAdrYetkili.Text = frm.IResult.ADRYETKILI
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' On Enter, resolves typed text to one customer. The text is upper-cased and each '*' becomes
    ''' the SQL wildcard '%', so typing "ab*c" sends "AB%C". That is matched anywhere inside CARKOD,
    ''' CARUNVAN and CARYETKILI joined by spaces. An empty box just clears the title field.
    ''' </summary>
    Private Sub txtIrsFisCarKod_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIrsFisCarKod.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtIrsFisCarKod.Text.Trim = "" Then
                    txtIrsFisCarUnvan.Text = ""
                Else
                    ' Baglan is held outside this method, so it is closed if already open and
                    ' reopened to start from a known state.
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Baglan.Open()
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Baglan
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ARA", Replace(txtIrsFisCarKod.Text.Trim.ToUpper, "*", "%"))
                    ' The search text is bound through @ARA, while CariKisit.Sorgu adds its own
                    ' filter text to the same WHERE clause used by both queries.
                    cmd.CommandText = "Select COUNT(*) FROM CARKART WHERE 1=1 " & CariKisit.Sorgu & " AND CARKOD + ' '+ CARUNVAN +' ' +  CARYETKILI LIKE '%' + @ARA + '%'"
                    Dim say As Integer = cmd.ExecuteScalar
                    ' Zero or several matches open the customer list prefilled with the typed text
                    ' so the user can pick one. The connection is closed first so it is not held
                    ' open during the modal dialog.
                    If say > 1 Or say = 0 Then
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Dim frm As New FrmListCarKart(True)
                        frm.txtAra.Text = txtIrsFisCarKod.Text.Trim.ToUpper
                        If frm.ShowDialog() = DialogResult.OK Then
                            irsaliye_carigetir(frm.Result(0).CarKod)
                        End If
                    Else
                        ' Reached only when the count is exactly 1. The same WHERE clause is
                        ' reused, so TOP 1 returns that single customer.
                        cmd.CommandText = "SELECT TOP 1 CARKOD FROM CARKART WHERE 1=1 " & CariKisit.Sorgu() & " AND CARKOD + ' '+ CARUNVAN +' ' +  CARYETKILI LIKE '%' + @ARA + '%'"
                        Dim dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            Dim kod As String = dr("CARKOD").ToString.Trim
                            ' The reader and the connection are both closed before
                            ' irsaliye_carigetir runs, so neither stays open across that call.
                            dr.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()

                            irsaliye_carigetir(kod)
                        Else
                            dr.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Closes the connection on any failure before showing the error, so a query error does
            ' not leave Baglan open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The button opens the full customer list without any typed filter and loads the first chosen
    ''' customer.
    ''' </summary>
    Private Sub IRSFISCARKOD_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisCarKod.ButtonClick
        Try
            Dim frmstk As New FrmListCarKart(True)
            If frmstk.ShowDialog() = DialogResult.OK Then
                irsaliye_carigetir(frmstk.Result.Item(0).CarKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With no data rows, the grid's own AddNewRow is used. Otherwise a blank DataRow is inserted
    ''' straight into the bound DataTable, so GridControl1.DataSource has to be a DataTable for this
    ''' branch.
    ''' </summary>
    Private Sub btnSatirEkle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirEkle.ItemClick
        Try
            If GridViewIrsaliyeKalem.DataRowCount = 0 Then
                GridViewIrsaliyeKalem.AddNewRow()
            Else
                Dim dt As New DataTable
                dt = GridControl1.DataSource
                Dim row As DataRow
                row = dt.NewRow

                ' The new row goes into the table above the focused row's data source row.
                dt.Rows.InsertAt(row, GridViewIrsaliyeKalem.GetDataSourceRowIndex(GridViewIrsaliyeKalem.FocusedRowHandle))
                GridControl1.DataSource = dt
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes through the view, so the focused row is removed from the bound data as well.
    ''' </summary>
    Private Sub btnSatirSil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSatirSil.ItemClick
        Try
            GridViewIrsaliyeKalem.DeleteRow(GridViewIrsaliyeKalem.FocusedRowHandle)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sizes each column of the line grid to fit its content.
    ''' </summary>
    Private Sub btnOtoGenislik_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOtoGenislik.ItemClick
        Try
            GridViewIrsaliyeKalem.BestFitColumns()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Moving rows up or down is delegated to the Grid helper, which wraps the line view.
    ''' </summary>
    Private Sub btnYukari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYukari.ItemClick
        Try
            Dim temp As New ObredexCommon.Obredex.Views.Grid(GridViewIrsaliyeKalem)
            temp.UpRow()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnAsagi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAsagi.ItemClick
        Try
            Dim temp As New ObredexCommon.Obredex.Views.Grid(GridViewIrsaliyeKalem)
            temp.DownRow()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKopyala_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKopyala.ItemClick
        Try
            Obredex.Views.Grid.CopyRow(GridViewIrsaliyeKalem)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each clipboard line becomes a code and quantity pair. Example: "A1\t5\r\nB2\r\n" gives
    ''' ("A1", 5) and ("B2", 0). A line with one tab-separated field gets quantity 0, a line with
    ''' two fields keeps both, and a line with more fields is skipped.
    ''' </summary>
    Private Sub btnYapistir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYapistir.ItemClick
        Try
            Dim DataTable As New DataTable
            With DataTable.Columns
                .Add("KOD", GetType(String))
                .Add("MIKTAR", GetType(Decimal))
            End With
            Try
                ' LF characters and runs of three tabs are removed first, so CR alone separates
                ' lines in the Split below.
                Dim clipboardString = Clipboard.GetText().Replace(vbLf, "").Replace(vbTab & vbTab & vbTab, "")
                Dim rows = clipboardString.Split(vbCr)
                Dim son As Integer
                For ilk As Integer = 0 To rows.Length - 1
                    Dim s = rows(ilk).Replace(vbLf, "")
                    ' Blank lines, including the one after a trailing line break, add nothing.
                    If s = "" Then
                        Continue For
                    End If

                    ' MIKTAR is a Decimal column, so a second field that does not convert raises
                    ' an error in Rows.Add. The inner Catch then reports it before any grid row
                    ' has been added.
                    Select Case s.Split(vbTab).Length
                        Case 0
                            Exit Select
                        Case 1
                            DataTable.Rows.Add(s.Split(vbTab)(0), 0)
                        Case 2
                            DataTable.Rows.Add(s.Split(vbTab)(0), s.Split(vbTab)(1))
                    End Select
                Next
                ' Captured before AddNewRow moves the focus. Values are written from the
                ' originally focused row onward: with empty row 3 focused and two pasted lines, rows
                ' 3 and 4 are set. When the focused row holds a line, they go into the added rows at
                ' the end, so no line is overwritten.
                son = If(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim = "", GridViewIrsaliyeKalem.FocusedRowHandle, GridViewIrsaliyeKalem.DataRowCount) - 1

                ' All target rows are created before any value is written, so the handles son+1
                ' through son+n exist when the next loop focuses them.
                For k As Integer = 0 To DataTable.Rows.Count - 1
                    GridViewIrsaliyeKalem.AddNewRow()
                Next

                For ymt As Integer = 0 To DataTable.Rows.Count - 1
                    GridViewIrsaliyeKalem.FocusedRowHandle = son + 1 + ymt
                    ' Both values are written as trimmed text through the focused row, so each
                    ' target row is focused before its cells are set.
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARSTKKOD", DataTable.Rows(ymt).Item(0).ToString.Trim)
                    GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARMIKTAR", DataTable.Rows(ymt).Item(1).ToString.Trim)
                Next
            Catch ex As Exception
                DataTable.Dispose()
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The import form is shown modelessly and is given the grid view itself, so it works on the
    ''' lines while this form stays usable.
    ''' </summary>
    Private Sub btnDisardanAl_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisardanAl.ItemClick
        Try
            Dim frmStokAk As New ObredexForms.FrmImports(GridViewIrsaliyeKalem, Obredex.Enums.Moduller.İrsaliye)
            frmStokAk.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDisaVer.ItemClick
        Try
            ' Exports the line grid under the given title; the dialog is modal.
            Dim frm As New FrmExport(GridViewIrsaliyeKalem, "İrsaliye Kalem Listesi")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKolonSecimi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKolonSecimi.ItemClick
        Try
            ' Opens the grid's column chooser so the user can show or hide line columns.
            GridViewIrsaliyeKalem.ShowCustomization()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the card of the focused line's item. An empty IRSHARKODTIP means a stock item; any
    ''' other text is converted implicitly to KodTipi, so it must hold a value that converts to that
    ''' enum.
    ''' </summary>
    Private Sub btnStokDetay_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStokDetay.ItemClick, BarButtonItem12.ItemClick
        Try
            ' Only data rows are handled; a negative handle, such as the new-item row, exits.
            If GridViewIrsaliyeKalem.FocusedRowHandle >= 0 Then
                Dim tip As Obredex.Enums.Eta.KodTipi
                If GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString = "" Then
                    tip = Obredex.Enums.Eta.KodTipi.Stok
                Else
                    tip = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString
                End If
                Dim kod = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim
                If kod = "" Then
                    Msg.Mesaj("Lütfen Ürün & Hizmet Seçimi Yapınız ...", True)
                    Exit Sub
                End If
                ' Under Eta_Plus no card is opened. Otherwise the code type chooses the card, and
                ' the matching module flag in Config(0) must be on.
                If Islemler.Uygulama = Obredex.Enums.Uygulama.Eta_Plus Then
                Else
                    Select Case tip
                        Case Obredex.Enums.Eta.KodTipi.Hizmet
                            If Islemler.Config(0).MdlHizmet Then
                                Dim fromStk As New ObredexForms.FrmHizmetKarti
                                ' The service card is loaded with eski_hizmet before Show, while
                                ' the stock card takes the code in its constructor.
                                fromStk.eski_hizmet(kod)
                                fromStk.Show()
                            End If
                        Case Obredex.Enums.Eta.KodTipi.Stok
                            If Islemler.Config(0).MdlUrun Then
                                Dim fromStk As New ObredexStokForms.FrmDetayStk(kod)
                                fromStk.Show()
                            End If

                    End Select
                End If

            Else
                Exit Sub
            End If
        Catch ex As Exception
            ObredexCommon.Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GroupControl3_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl3.CustomButtonClick
        Try
            ' Exports the currency information grid with its own title.
            Dim frm As New FrmExport(GridViewDovizBilgileri, "Döviz Bilgileri")
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a customer code, the customer module enabled in Config(0), and the RaporluEkstre
    ''' permission. The report is reset with Yeni before the single customer is loaded and the form
    ''' is shown.
    ''' </summary>
    Private Sub btnCariEkstre_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCariEkstre.ItemClick
        Try
            If txtIrsFisCarKod.Text <> "" Then
                If Islemler.Config(0).MdlCari Then
                    If Yetki.Cari(Obredex.Yetki.Cari.RaporluEkstre, True) Then
                        Dim frm As New FrmRprCarEkstre
                        frm.Yeni()
                        frm.TekCariGetir(txtIrsFisCarKod.Text.Trim)
                        frm.Show()
                    End If
                End If
            Else
                Msg.Mesaj("Lütfen Müşteri Seçimi Yapınız ...", True)
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Button 0 picks a currency code from the list. Button 1 hands the current code to Degistir,
    ''' which copies it into every line.
    ''' </summary>
    Private Sub txtIrsFisDovKod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisDovKod.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim frm As New FrmListDovizKod
                If frm.ShowDialog = DialogResult.OK Then
                    txtIrsFisDovKod.Text = frm.Result.Item(0).DovKod
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The sender's Name, read late-bound, picks a header editor. That editor fixes the grid column
    ''' to change and the wording of the confirmation prompt. An empty editor stops with a message.
    ''' After OK, each data row with a non-empty IRSHARSTKKOD gets the value. Example: with depot
    ''' "D1" and three rows where row 1 has no code, only rows 0 and 2 get IRSHARDEPOKOD = "D1".
    ''' </summary>
    Public Sub Degistir(sender As Object)
        Try
            Dim deger As String = ""
            Dim val As String = ""
            Dim kod As String = ""
            Select Case sender.name
                Case txtIrsFisAnaDepo.Name
                    If txtIrsFisAnaDepo.Text = "" Then
                        Msg.Mesaj("Lütfen Depo Kodu Girişi Sağlayınız ...", True)
                        Exit Sub
                    End If
                    val = txtIrsFisAnaDepo.Text.Trim
                    deger = "Depoları"
                    kod = "IRSHARDEPOKOD"
                Case txtIrsFisVadeTar.Name
                    If txtIrsFisVadeTar.EditValue Is Nothing Or txtIrsFisVadeTar.Text = "" Then
                        Msg.Mesaj("Lütfen Termin Tarihi Girişi Sağlayınız ...", True)
                        Exit Sub
                    End If
                    ' The date goes in as the text of EditValue, so its format follows the current
                    ' culture's date formatting.
                    val = txtIrsFisVadeTar.EditValue.ToString.Trim
                    kod = "IRSHARVADETAR"
                    deger = "Termin Tarihlerini"
                Case txtIrsFisDovKod.Name
                    If txtIrsFisDovKod.EditValue Is Nothing Or txtIrsFisDovKod.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Kodu Girişi Sağlayınız ...", True)
                        Exit Sub
                    End If
                    val = txtIrsFisDovKod.Text.Trim
                    kod = "IRSHARDOVKOD"
                    deger = "Döviz Kodlarını"
                Case txtIrsFisDovTur.Name
                    If txtIrsFisDovTur.EditValue Is Nothing Or txtIrsFisDovTur.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Türü Girişi Sağlayınız ...", True)
                        Exit Sub
                    End If
                    val = txtIrsFisDovTur.Text.Trim
                    kod = "IRSHARDOVTUR"
                    deger = "Döviz Türlerini"
                Case txtIrsFisDovKur.Name
                    If txtIrsFisDovKur.EditValue Is Nothing Or txtIrsFisDovKur.Text = "" Then
                        Msg.Mesaj("Lütfen Döviz Kuru Girişi Sağlayınız ...", True)
                        Exit Sub
                    End If
                    ' The exchange rate's EditValue is converted implicitly to String before it is
                    ' written into the rows.
                    val = txtIrsFisDovKur.EditValue
                    kod = "IRSHARDOVKUR"
                    deger = "Döviz Kurlarını"
            End Select
            If Msg.Sor("Tüm " & deger & " Değiştirmek İstediğinizden Emin misiniz ...", True) = DialogResult.OK Then
                ' DataRowCount covers only data rows, so the new-item row is never changed.
                For i As Integer = 0 To GridViewIrsaliyeKalem.DataRowCount - 1
                    Dim stokkod As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKKOD").ToString.Trim
                    If stokkod = "" Then
                    Else
                        GridViewIrsaliyeKalem.SetRowCellValue(i, kod, val)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtIrsFisVadeTar_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisVadeTar.ButtonClick
        Try
            ' Button index 1 copies the header due date into every line that has a stock code,
            ' through Degistir.
            If e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
