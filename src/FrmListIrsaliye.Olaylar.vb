' Event handlers for a list form with two grids: the header grid GridViewIrsaliyeListesi drives
' the line grid GridControl2, which is filled from the IRSHAR table. Toolbar and popup commands
' open related forms for the focused row or for the selected rows. A focus change sets the button
' states and queries the lines again over the shared Baglan connection. Double-click, Enter and
' the edit button all go through GridControl1_DoubleClick, and the invoicing commands gather
' IRSFISREFNO values after a permission check and a slip type choice. Most handlers swallow
' exceptions silently.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls
Imports ObredexForms

Partial Public Class FrmListIrsaliye
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Runs on every change of the focused header row. A negative handle (no data row) empties the
	''' line grid and disables both buttons that depend on the header.
	''' </summary>
	Private Sub GridViewIrsaliyeListesi_FocusedRowObjectChanged(sender As Object, e As FocusedRowObjectChangedEventArgs) Handles GridViewIrsaliyeListesi.FocusedRowObjectChanged
		Try

			If GridViewIrsaliyeListesi.FocusedRowHandle >= 0 Then
				' BTNFATURA opens the IRSFISFATREFNO reference, so it stays disabled while that
				' value is "0".
				If GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISFATREFNO").ToString.Trim <> "0" Then
					BTNFATURA.Enabled = True
				Else
					BTNFATURA.Enabled = False
				End If
				If GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISCARKOD").ToString.Trim <> "" Then
					BTNCARKART.Enabled = True
				Else
					BTNCARKART.Enabled = False
				End If

				' Closing first keeps Open from throwing on a connection that is still open, for
				' example after an earlier fill failed before its own Close.
				If Baglan.State = ConnectionState.Open Then Baglan.Close()
				Baglan.Open()
				Dim Kmd As New SqlCommand
				Kmd.Connection = Baglan
				Kmd.CommandText = "SELECT * FROM IRSHAR WITH(NOLOCK)" & vbCrLf & "WHERE  IRSHARREFNO=@RefNo " & vbCrLf & "ORDER BY IRSHARSIRANO"
				' The header key goes in as a trimmed string parameter, and the lines come back
				' ordered by IRSHARSIRANO.
				Kmd.Parameters.AddWithValue("@RefNo", GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISREFNO").ToString.Trim)
				Dim Adp As New SqlDataAdapter(Kmd)
				Dim Dt As New DataTable
				Adp.Fill(Dt)
				GridControl2.DataSource = Dt
				If Baglan.State = ConnectionState.Open Then Baglan.Close()
			Else
				BTNCARKART.Enabled = False
				BTNFATURA.Enabled = False
				GridControl2.DataSource = ""
			End If
		Catch ex As Exception
			' Any failure empties the line grid instead of leaving lines from the previous row; a
			' null cell value also fails here, since calling ToString on Nothing throws.
			GridControl2.DataSource = ""
			Exit Sub
		End Try
	End Sub


	''' <summary>
	''' FaturalastirmaTipi of 0 (IrsFatura.Normal) lists with Kisitlistele, and any other value
	''' lists with Toplulistele.
	''' </summary>
	Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
		Try
			If FaturalastirmaTipi = 0 Then
				Kisitlistele()
			Else
				Toplulistele()
			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Shared by the double-click, the Enter key (through GridControl1_KeyDown) and btnDuzenle.
	''' </summary>
	Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
		Try
			If GridViewIrsaliyeListesi.FocusedRowHandle < 0 Then Exit Sub
			' The trimmed strings convert implicitly to Integer, so "125 " becomes 125, while a
			' non-numeric cell throws and the handler exits quietly.
			Dim RefNo As Integer = GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISREFNO").ToString.Trim
			Dim StkRefNo As Integer = GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISSTKREFNO").ToString.Trim
			Dim FatRefNo As Integer = GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISFATREFNO").ToString.Trim
			Dim CarKod As String = GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISCARKOD").ToString.Trim

			' With FormDialog false the record opens modelessly in FrmIrsaliye. With it true, the
			' row's keys are appended to IResult and DialogResult is set to OK, which closes a
			' form shown with ShowDialog so the caller can read IResult.
			If FormDialog = False Then
				Dim FormIrsaliye As New FrmIrsaliye
				FormIrsaliye.eski_irsaliye(RefNo)
				FormIrsaliye.Show()
			Else
				IResult.Add(New Result With {.CarKod = CarKod, .FatRefNo = FatRefNo, .StkRefNo = StkRefNo, .RefNo = RefNo})
				DialogResult = Windows.Forms.DialogResult.OK
			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Numbers the data rows from 1, so handle 0 shows "1"; rows with negative handles keep their
	''' default indicator text. It has no Handles clause, so it runs only where it is subscribed to
	''' a grid's CustomDrawRowIndicator event.
	''' </summary>
	Public Sub indicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
		Try
			Dim mainView As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
			If (e.Info.IsRowIndicator And e.RowHandle >= 0) Then
				e.Info.DisplayText = (e.RowHandle + 1).ToString()
				e.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
			End If
		Catch ex As Exception
			Msg.Mesaj(ex.Message, True)
		End Try
	End Sub


	Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
		Try
			' Enter reuses the double-click path, and Escape closes the form.
			If e.KeyCode = Keys.Enter Then
				GridControl1_DoubleClick(sender, e)
			End If
			If e.KeyCode = Keys.Escape Then
				Close()

			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BTNFATURA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNFATURA.ItemClick
		Try
			Dim Fatura As New ObredexFaturaForms.FrmFatura
			' CInt throws on a non-numeric reference, and that error is swallowed, so no invoice
			' form opens.
			Fatura.EskiFatura(CInt(GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISFATREFNO").ToString.Trim))
			Fatura.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
		Try
			Dim StokKarti As New ObredexStokForms.FrmStkKart
			' Uses the focused line's IRSHARSTKKOD; PopupMenu1_BeforePopup decides whether this
			' item is enabled.
			StokKarti.Eski_stok(GridViewIrsaliyeKalemListesi.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim)
			StokKarti.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BarButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem7.ItemClick
		Try
			Dim StokDetay As New ObredexStokForms.FrmDetayStk(GridViewIrsaliyeKalemListesi.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim)
			StokDetay.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BarButtonItem8_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem8.ItemClick
		Try
			Dim Hizmet As New ObredexForms.FrmHizmetKarti
			' Uses the same IRSHARSTKKOD column as the stock items, but opens a service card; it
			' is enabled only for lines of type "2".
			Hizmet.eski_hizmet(GridViewIrsaliyeKalemListesi.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim)
			Hizmet.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BTNCARKART_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BTNCARKART.ItemClick
		Try
			Dim Cari As New ObredexCariForms.FrmCariKart(Enums.Moduller.Cari, ObredexCariForms.FrmCariKart.PotType.Cari)
			Cari.Eski_carkart(GridViewIrsaliyeListesi.GetFocusedRowCellValue("IRSFISCARKOD").ToString.Trim)
			Cari.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub PopupMenu1_BeforePopup(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles PopupMenu1.BeforePopup
		Try
			' IRSHARKODTIP "1" enables only the two stock items and "2" only the service item; any
			' other value disables all three. Without a focused line the call throws, and the
			' earlier states remain.
			If GridViewIrsaliyeKalemListesi.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "1" Then
				BarButtonItem7.Enabled = True
				BarButtonItem6.Enabled = True
				BarButtonItem8.Enabled = False
			ElseIf GridViewIrsaliyeKalemListesi.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "2" Then
				BarButtonItem7.Enabled = False
				BarButtonItem6.Enabled = False
				BarButtonItem8.Enabled = True
			Else
				BarButtonItem7.Enabled = False
				BarButtonItem6.Enabled = False
				BarButtonItem8.Enabled = False
			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub


	Private Sub GridViewIrsaliyeKalemListesi_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridViewIrsaliyeKalemListesi.PopupMenuShowing
		Try
			' The grid's built-in menu is replaced only for clicks on a row. e.Point is relative
			' to GridControl2, so it is converted to screen coordinates for ShowPopup.
			If e.HitInfo.InRow Then
				e.Allow = False
				PopupMenu1.ShowPopup(GridControl2.PointToScreen(e.Point))
			Else
			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Shared by both the code and title editors; on OK both are filled from the first returned
	''' entry, so they stay in step.
	''' </summary>
	Private Sub txtcarkod1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtunvan1.ButtonClick, txtcarkod1.ButtonClick
		Try
			Dim Cari As New ObredexCariForms.FrmListCarKart(True)
			If Cari.ShowDialog = DialogResult.OK Then
				txtcarkod1.Text = Cari.Result.Item(0).CarKod
				txtunvan1.Text = Cari.Result.Item(0).Unvan1
			End If
		Catch ex As Exception
			Msg.Hata(ex)
		End Try
	End Sub

	Private Sub btnDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFisListesiDisaVer.ItemClick
		Try
			Dim Exp As New FrmExport(GridViewIrsaliyeListesi, "İrsaliye Fiş Listesi")
			Exp.ShowDialog()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub btnKalemListesiDisaVer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKalemListesiDisaVer.ItemClick, BarButtonItem9.ItemClick
		Try
			Dim Exp As New FrmExport(GridViewIrsaliyeKalemListesi, "İrsaliye Fiş Kalem Listesi")
			Exp.ShowDialog()

		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
		Try
			' Refresh reloads with Acilislistele, not with the routine SimpleButton1 picks.
			Acilislistele()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub btnDuzenle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuzenle.ItemClick
		Try
			GridControl1_DoubleClick(sender, e)
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick
		Try
			' Creation goes on only if Yetki.Irsaliye passes for Olusturma.
			If Yetki.Irsaliye(ObredexCommon.Obredex.Yetki.Irsaliye.Olusturma, True) Then
			Else
				Exit Sub
			End If
			Dim FisTipListesi As New FrmIrsFisTipList
			If FisTipListesi.ShowDialog = DialogResult.OK Then
				Dim FormIrsaliye As New FrmIrsaliye
				' The first returned slip type seeds the new record, and the type list is closed
				' before the new form is shown modally.
				FormIrsaliye.yeni_irsaliye(FisTipListesi.Result.Item(0).FisTipNo)
				FisTipListesi.Close()
				FormIrsaliye.ShowDialog()
			End If
		Catch ex As Exception
			Msg.Hata(ex)
		End Try
	End Sub

	Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
		Try
			Close()
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Private Sub BtnFaturalandir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnFaturalandir.ItemClick
		Try
			If Yetki.Irsaliye(ObredexCommon.Obredex.Yetki.Irsaliye.Faturaya, True) Then
			Else
				Exit Sub
			End If
			' FisTipNo stays 0 when the type dialog is not confirmed, which leads to the message
			' and the exit below.
			Dim FisTipNo As Integer = 0
			Dim ListFaturaTip As New ObredexFaturaForms.FrmFatFisTipList
			If ListFaturaTip.ShowDialog = DialogResult.OK Then
				FisTipNo = ListFaturaTip.Result.Item(0).FisTipNo
			Else
				If FisTipNo = 0 Then
					Msg.Mesaj("Lütfen Fiş Tipi Seçiniz ...", True)
					Exit Sub
				End If
			End If

			' Only in IrsFatura.Fatura mode. Each selected row gets its own one-element list and
			' its own modal invoice form, so three selected rows open three invoice dialogs one
			' after another.
			If FaturalastirmaTipi = IrsFatura.Fatura Then
				For I As Integer = 0 To GridViewIrsaliyeListesi.DataRowCount - 1
					If GridViewIrsaliyeListesi.IsRowSelected(I) = True Then
						Dim IrsaliyeNo As New List(Of Integer)
						IrsaliyeNo.Add(GridViewIrsaliyeListesi.GetRowCellValue(I, "IRSFISREFNO").ToString)
						If IrsaliyeNo.Count > 0 Then
							Dim Fatura As New ObredexFaturaForms.FrmFatura
							Fatura.IrsaliyeToFatura(IrsaliyeNo, FisTipNo)
							Fatura.ShowDialog()
						End If
					End If
				Next
			End If

		Catch ex As Exception
			Msg.Hata(ex)
		End Try
	End Sub

	Private Sub BtnTopluFaturalandir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnTopluFaturalandir.ItemClick
		Try
			If Yetki.Irsaliye(ObredexCommon.Obredex.Yetki.Irsaliye.TopluFatura, True) Then
			Else
				Exit Sub
			End If
			' Bulk invoicing does nothing unless FaturalastirmaTipi is IrsFatura.TopluFatura.
			If FaturalastirmaTipi = IrsFatura.TopluFatura Then
				Dim FisTipNo As Integer = 0
				Dim ListFaturaTip As New ObredexFaturaForms.FrmFatFisTipList
				If ListFaturaTip.ShowDialog = DialogResult.OK Then
					FisTipNo = ListFaturaTip.Result.Item(0).FisTipNo
				Else
					If FisTipNo = 0 Then
						Msg.Mesaj("Lütfen Fiş Tipi Seçiniz ...", True)
						Exit Sub
					End If
				End If


				Dim IrsaliyeNo As New List(Of Integer)
				Dim Unvan As String = ""
				' Every selected row must share one IRSFISCARKOD, and Unvan holds the first row's
				' code. With codes A, A, B, the third row raises an error naming its
				' IRSFISCARUNVAN and no invoice is opened.
				For I As Integer = 0 To GridViewIrsaliyeListesi.DataRowCount - 1
					If GridViewIrsaliyeListesi.IsRowSelected(I) = True Then
						Dim Ntc As String = GridViewIrsaliyeListesi.GetRowCellValue(I, "IRSFISCARKOD").ToString
						If Unvan = "" Then Unvan = Ntc
						If Unvan <> Ntc Then
							Msg.Hata(GridViewIrsaliyeListesi.GetRowCellValue(I, "IRSFISCARUNVAN").ToString + " Unvanlı Cari Toplu Faturada Olamaz ")
							IrsaliyeNo.Clear()
							Exit Sub
						Else
							IrsaliyeNo.Add(GridViewIrsaliyeListesi.GetRowCellValue(I, "IRSFISREFNO").ToString)
						End If
					End If
				Next
				' All the collected references go into a single invoice form.
				If IrsaliyeNo.Count > 0 Then
					Dim Fatura As New ObredexFaturaForms.FrmFatura
					Fatura.IrsaliyeToFatura(IrsaliyeNo, FisTipNo)
					Fatura.ShowDialog()
				End If
			End If
		Catch ex As Exception
			Exit Sub
		End Try
	End Sub

	Enum Gc
		Tumu = 0
		Alis = 1
		Satis = 2
	End Enum

	''' <summary>
	''' Values compared with FaturalastirmaTipi: 1 enables per-row invoicing, 2 enables bulk
	''' invoicing, and 0 makes SimpleButton1 use Kisitlistele.
	''' </summary>
	Enum IrsFatura
		Normal = 0
		Fatura = 1
		TopluFatura = 2
	End Enum

	''' <summary>
	''' Dialog-mode output that GridControl1_DoubleClick appends to IResult, carrying the focused
	''' header's keys and account code.
	''' </summary>
	Public Class Result
		Public Property RefNo As Integer
		Public Property FatRefNo As Integer
		Public Property StkRefNo As Integer
		Public Property CarKod As String
	End Class

End Class
