' Fills the shipment and invoice address fields of the dispatch form from the ADRESLER table when
' an address number changes. It also handles the withholding and workplace pickers, the row
' numbers and keyboard shortcuts of the line grid, and a lookup from a tax or identity number to
' an account code. Both address lookups share the form's Baglan connection and the Adrbekle flag.
' The lookups raise Adrbekle while they write the number back into its editor, so the
' EditValueChanged handlers return at once instead of running the lookup again. The address
' handlers take the account code from txtIrsFisCarKod, so that field must hold the account before
' a number is chosen.
Imports DevExpress.XtraGrid
Imports ObredexCommon
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraGrid.Columns
Imports ObredexCommon.Obredex.ObredexLib
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexComponents
Imports DevExpress.XtraEditors.Controls
Imports ObredexForms
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtSevkAdresNo_EditValueChanged(sender As Object, e As EventArgs) Handles txtSevkAdresNo.EditValueChanged

        Try
            ' SevkAdresGetir sets Adrbekle while it writes the number back, so this exit stops
            ' that write from starting a second lookup.
            If Adrbekle Then Exit Sub

            ' EditValue is passed to an Integer parameter, so a value that cannot convert throws
            ' here and ends in Msg.Hata.
            SevkAdresGetir(txtIrsFisCarKod.Text.Trim, txtSevkAdresNo.EditValue)


        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads one address of account _Carkod with item number _AdrNo and copies its lines, country,
    ''' province, district, postal code, contact and phone into the shipment fields. When no row
    ''' matches, all those fields are cleared. For example, account C01 with number 3 reads the row
    ''' whose ADRKOD1 is C01 and whose ADRITEMNO is '3'.
    ''' </summary>
    Public Sub SevkAdresGetir(_Carkod As String, _AdrNo As Integer)

        Try

            ' Open throws on a connection that is already open, so closing first lets it succeed
            ' whatever state an earlier call left the shared connection in.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "SELECT TOP 1 * FROM ADRESLER WHERE ADRMODUL='2' AND ADRKONU=1 AND ADRTIP=1 AND ADRKOD1=@Carkod AND ADRITEMNO=@AdrNo"
            ' A Nothing account code is sent as an empty string, so the parameter always has a
            ' value.
            Komut.Parameters.AddWithValue("@Carkod", If(_Carkod, ""))
            ' The number is sent as text, so 3 becomes '3'.
            Komut.Parameters.AddWithValue("@AdrNo", CStr(_AdrNo))
            Dim Dr As SqlDataReader = Komut.ExecuteReader
            If Dr.Read Then
                ' Writing the number back raises EditValueChanged. The raised flag makes that
                ' handler skip, and the flag is lowered before the other fields are filled.
                Adrbekle = True
                txtSevkAdresNo.EditValue = _AdrNo
                Adrbekle = False
                txtSevkAdres.Text = Dr("ADRADRES1").ToString
                txtSevkAdres2.Text = Dr("ADRADRES2").ToString
                txtSevkAdres3.Text = Dr("ADRADRES3").ToString
                txtSevkUlke.Text = Dr("ADRULKE").ToString
                txtSevkIl.Text = Dr("ADRIL").ToString
                txtSevkIlce.Text = Dr("ADRILCE").ToString
                ' Postal code, contact and phone are trimmed, while the address lines, country,
                ' province and district keep any padding.
                txtSevkPostaKodu.Text = Dr("ADRPOSTAKOD").ToString.Trim
                txtSevkYetkili.Text = Dr("ADRYETKILI").ToString.Trim
                txtSevkAdrTelNo.Text = Dr("ADRTEL1").ToString.Trim
                Dr.Close()
            Else
                ' No matching row leaves the number as typed but empties every shipment address
                ' field.
                txtSevkAdres.Text = ""
                txtSevkAdres2.Text = ""
                txtSevkAdres3.Text = ""
                txtSevkUlke.Text = ""
                txtSevkIl.Text = ""
                txtSevkIlce.Text = ""
                txtSevkPostaKodu.Text = ""
                txtSevkAdrTelNo.Text = ""
                txtSevkYetkili.Text = ""
                Dr.Close()
            End If

        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtFatAdresNo_EditValueChanged(sender As Object, e As EventArgs) Handles txtFatAdresNo.EditValueChanged
        Try
            If Adrbekle Then Exit Sub
            FatAdresGetir(txtIrsFisCarKod.Text.Trim, txtFatAdresNo.EditValue)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Works like SevkAdresGetir with the identical query, but fills the invoice fields, so both
    ''' numbers select from the same ADRESLER rows.
    ''' </summary>
    Public Sub FatAdresGetir(_Carkod As String, _AdrNo As Integer)

        Try

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.CommandText = "SELECT TOP 1 * FROM ADRESLER WHERE ADRMODUL='2' AND ADRKONU=1 AND ADRTIP=1 AND ADRKOD1=@Carkod AND ADRITEMNO=@AdrNo"
            Komut.Parameters.AddWithValue("@Carkod", If(_Carkod, ""))
            Komut.Parameters.AddWithValue("@AdrNo", CStr(_AdrNo))
            Dim Dr As SqlDataReader = Komut.ExecuteReader
            If Dr.Read Then
                Adrbekle = True
                txtFatAdresNo.EditValue = _AdrNo
                Adrbekle = False
                txtFatAdr1.Text = Dr("ADRADRES1").ToString
                txtFatAdr2.Text = Dr("ADRADRES2").ToString
                txtFatAdr3.Text = Dr("ADRADRES3").ToString
                txtFatAdrUlke.Text = Dr("ADRULKE").ToString
                txtFatAdrIl.Text = Dr("ADRIL").ToString
                txtFatAdrIlce.Text = Dr("ADRILCE").ToString
                txtFatPostaKodu.Text = Dr("ADRPOSTAKOD").ToString.Trim
                txtFatAdrTelNo.Text = Dr("ADRTEL1").ToString.Trim
                ' Unlike the shipment lookup, the contact name is not trimmed here.
                txtFatAdrYetkili.Text = Dr("ADRYETKILI").ToString
                Dr.Close()
            Else

                txtFatAdr1.Text = ""
                txtFatAdr2.Text = ""
                txtFatAdr3.Text = ""
                txtFatAdrIl.Text = ""
                txtFatAdrIlce.Text = ""
                txtFatAdrUlke.Text = ""
                txtFatPostaKodu.Text = ""
                txtFatAdrTelNo.Text = ""
                txtFatAdrYetkili.Text = ""

                Dr.Close()
            End If

        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try


    End Sub

    Private Sub IRSFISTEVNO_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisTevNo.ButtonClick
        Try

            ' The list form opens in its Tevkifat mode, and on OK the first selected entry's code
            ' goes into the withholding number field.
            Dim irsaliyetevListForm As New FrmListTevkifat(FrmListTevkifat.Tip.Tevkifat)
            If irsaliyetevListForm.ShowDialog = DialogResult.OK Then

                txtIrsFisTevNo.Text = irsaliyetevListForm.Result(0).TevKod
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub IRSFISTEVKIFATFLAG_CheckedChanged(sender As Object, e As EventArgs) Handles txtIrsFisTevfikatFlag.CheckedChanged

        Try
            ' A code can be picked only while withholding is on. Turning it off also clears the
            ' code, rate and amount, so no old withholding values stay on the form.
            If txtIrsFisTevfikatFlag.Checked Then
                txtIrsFisTevNo.Enabled = True
            Else
                txtIrsFisTevNo.Enabled = False
                txtIrsFisTevNo.Text = ""
                txtIrsFisTevOran.Text = ""
                txtIrsFisTevTutar.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridViewIrsaliyeKalem_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridViewIrsaliyeKalem.CustomDrawRowIndicator
        Dim View As GridView = sender
        ' Negative handles belong to group and new-item rows, so only data rows get a 1-based
        ' number; for example, handle 0 shows 1.
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString()
            ' Setting ImageIndex to -1 hides the focus image, leaving only the number.
            If Not indicatorIcon Then
                e.Info.ImageIndex = -1
            End If
            e.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        End If
    End Sub

    ''' <summary>
    ''' One handler serves keys pressed in a cell editor and on the grid itself.
    ''' </summary>
    Private Sub GridControl1_EditorKeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.EditorKeyDown, GridControl1.KeyDown
        Try
            ' Ctrl+Delete removes the focused row.
            If e.Control AndAlso e.KeyCode = Keys.Delete Then
                GridViewIrsaliyeKalem.DeleteRow(GridViewIrsaliyeKalem.FocusedRowHandle)
            End If
            If e.KeyCode = Keys.Insert And e.Control Then
                ' An empty grid has no focused row to insert at, so the grid's own new-row path is
                ' used.
                If GridViewIrsaliyeKalem.DataRowCount = 0 Then
                    GridViewIrsaliyeKalem.AddNewRow()
                Else

                    Dim table As New DataTable
                    table = GridControl1.DataSource
                    Dim Satir As DataRow
                    Satir = table.NewRow
                    ' The blank row goes into the DataTable at the data source index of the focused
                    ' row. Reassigning DataSource makes the grid show it.
                    table.Rows.InsertAt(Satir, GridViewIrsaliyeKalem.GetDataSourceRowIndex(GridViewIrsaliyeKalem.FocusedRowHandle))
                    GridControl1.DataSource = table
                End If
            End If

            ' Ctrl with numpad * copies the focused column's value from the row above. The handle
            ' > 0 check leaves out the first row, which has nothing above it.
            If e.Control AndAlso e.KeyCode = Keys.Multiply AndAlso GridViewIrsaliyeKalem.FocusedRowHandle > 0 Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue(GridViewIrsaliyeKalem.FocusedColumn, GridViewIrsaliyeKalem.GetRowCellValue(GridViewIrsaliyeKalem.FocusedRowHandle - 1, GridViewIrsaliyeKalem.FocusedColumn))
            End If

            ' Ctrl+Shift+D resizes every column to fit its content.
            If e.Control AndAlso e.Shift AndAlso e.KeyCode = Keys.D Then
                GridViewIrsaliyeKalem.BestFitColumns()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub IRSFISISYKOD_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtIrsFisIsyKod.ButtonClick
        Try
            ' On OK, the first result's ISYKOD, trimmed, becomes the workplace code.
            Dim isyForm As New FrmListIsyeri(True)
            If isyForm.ShowDialog = DialogResult.OK Then

                txtIrsFisIsyKod.Text = isyForm.Result(0).ISYKOD.Trim

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the CARKOD whose CARVERHESNO equals VknTc, within the extra conditions of
    ''' CariKisit.Sorgu. When that code is null or empty, it falls back to the KIMKOD whose
    ''' KIMMERNISNO equals the same number. If neither matches, the batch returns no row, and
    ''' ExecuteScalar and this function return Nothing. Errors go back to the caller.
    ''' </summary>
    Public Function VknTcToCarKod(VknTc As String) As String
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan

            ' CariKisit.Sorgu is joined into the SQL text as it is, so it must be empty or begin
            ' with a connective such as AND. If several CARKART rows match, @CARKOD keeps the
            ' value of the last row assigned.
            Komut.CommandText = "
DECLARE @CARKOD VARCHAR(MAX)
DECLARE @CARVERHESNO VARCHAR(MAX)=@VknTc

SELECT @CARKOD = CARKOD FROM CARKART WHERE 1=1 " & CariKisit.Sorgu & " AND CARVERHESNO = @CARVERHESNO

IF @CARKOD IS NULL OR @CARKOD=''
BEGIN
    SELECT KIMKOD FROM KIMLIKLER WHERE KIMMERNISNO = @CARVERHESNO
END
ELSE
BEGIN
    SELECT @CARKOD AS CARKOD
END"
            Komut.Parameters.AddWithValue("@VknTc", If(VknTc, ""))
            ' ExecuteScalar reads the first column of the first row, which is the single code
            ' selected by whichever branch ran.
            Dim Sonuc As String = Komut.ExecuteScalar

            Return Sonuc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
