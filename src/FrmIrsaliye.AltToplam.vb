' Recomputes every line of the item grid (chained line discounts, the form-wide Skonto percentage,
' OTV and KDV), writes the results back into the rows, fills the footer total fields and builds a
' summary table with one row per KDV rate. Row deletion and the two flag check boxes call
' irsaliye_alttoplam again so the footer keeps up with the grid, and moving the focus refreshes
' the stock balance control for the focused row. Two button editors open picker dialogs that fill
' the barcode or price type of the focused row. A change to the OTV total text then feeds two
' combined tax fields.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon
Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs in two passes over GridViewIrsaliyeKalem: the first computes and writes each row's
    ''' amounts and sums them, the second reads back the written KDV base and amount to group them
    ''' by rate. Any exception is reported through Msg.Hata.
    ''' </summary>
    Public Sub irsaliye_alttoplam()
        Try
            Dim IrsAra, IrsOtv, IrsIskToplam, IrsVergiTop, IrsMatrah As Decimal
            IrsAra = 0 : IrsOtv = 0 : IrsIskToplam = 0 : IrsVergiTop = 0 : IrsMatrah = 0
            ' Skonto is a percentage read once and applied to every row after that row's own line
            ' discounts.
            Dim Skonto As Decimal = txtIskontoYuzde.EditValue
            Dim KalemiskYuz As Decimal = 0
            Dim dt As DataTable
            For i = 0 To GridViewIrsaliyeKalem.DataRowCount - 1
                ' Rows with an empty stock code or kind "3" add nothing. Only kinds "1", "2" and
                ' blank are computed by the Select below.
                If GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKKOD").ToString().Trim.Length = 0 Then Continue For
                If GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKODTIP").ToString.Trim = "3" Then Continue For
                Select Case GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKODTIP").ToString.Trim
                    Case "1", "", "2"
                        Dim TUTARI, IRSHAROTVORAN, IRSHARKDVYUZ As Decimal
                        Dim OTV, KDV As Decimal
                        Dim IRSHARISKYTUT1, IRSHARISKYTUT2, IRSHARISKYTUT3, IRSHARISKYTUT4, IRSHARISKYTUT5,
                            IRSHARDIGERIND, IRSHARISKTOP, IRSHARISKTOP1 As Decimal
                        TUTARI = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim()))
                        IRSHAROTVORAN = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVORAN").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVORAN").ToString().Trim())) / 100
                        ' An empty row rate falls back to the form-level rate in
                        ' txtIrsFisKdvOrani. Rates are stored as percentages and divided here, so
                        ' 18 becomes 0.18.
                        IRSHARKDVYUZ = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVYUZ").ToString().Trim() = "", CDec(txtIrsFisKdvOrani.Text.Trim()), CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVYUZ").ToString().Trim())) / 100
                        OTV = 0 : KDV = 0 : IRSHARISKTOP = 0 : IRSHARISKTOP1 = 0 : IRSHARDIGERIND = 0 : IRSHARISKYTUT1 = 0 : IRSHARISKYTUT2 = 0 : IRSHARISKYTUT3 = 0 : IRSHARISKYTUT4 = 0 : IRSHARISKYTUT5 = 0
                        Dim IRSIskYZDZ1, IRSIskYZDZ2, IRSIskYZDZ3, IRSIskYZDZ4, IRSIskYZDZ5 As Decimal
                        ' Each discount percentage becomes a fraction, and an empty cell means no
                        ' discount at that level.
                        IRSIskYZDZ1 = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ1").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ1").ToString().Trim()) / 100)
                        IRSIskYZDZ2 = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ2").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ2").ToString().Trim()) / 100)
                        IRSIskYZDZ3 = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ3").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ3").ToString().Trim()) / 100)
                        IRSIskYZDZ4 = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ4").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ4").ToString().Trim()) / 100)
                        IRSIskYZDZ5 = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ5").ToString().Trim() = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ5").ToString().Trim()) / 100)
                        ' YanBekle is held False while this row's computed cells are written back
                        ' (here and again before the second block of writes) and set True between
                        ' and after those writes; keep that order when adding writes.
                        YanBekle = False
                        ' The discounts chain, so each one applies to what remains after the
                        ' earlier ones and is rounded to 2 decimals away from zero. Example:
                        ' TUTARI 1000 with 10% and 5% gives 100.00, then (1000-100)*0.05 = 45.00,
                        ' a total of 145.00.
                        If IRSIskYZDZ1 <> 0 Then IRSHARISKYTUT1 = Math.Round((TUTARI * IRSIskYZDZ1), 2, MidpointRounding.AwayFromZero)
                        ' When the first discount amount is zero the second uses the full TUTARI,
                        ' which gives the same result as subtracting zero.
                        If IRSIskYZDZ2 <> 0 Then If Not IRSHARISKYTUT1 = 0 Then IRSHARISKYTUT2 = Math.Round(((TUTARI - IRSHARISKYTUT1) * IRSIskYZDZ2), 2, MidpointRounding.AwayFromZero) Else IRSHARISKYTUT2 = Math.Round((TUTARI * IRSIskYZDZ2), 2, MidpointRounding.AwayFromZero)
                        If IRSIskYZDZ3 <> 0 Then Dim IskFark1 As Decimal = TUTARI - (IRSHARISKYTUT1 + IRSHARISKYTUT2) : IRSHARISKYTUT3 = Math.Round((IskFark1 * IRSIskYZDZ3), 2, MidpointRounding.AwayFromZero)
                        If IRSIskYZDZ4 <> 0 Then Dim IskFark1 As Decimal = TUTARI - (IRSHARISKYTUT1 + IRSHARISKYTUT2 + IRSHARISKYTUT3) : IRSHARISKYTUT4 = Math.Round((IskFark1 * IRSIskYZDZ4), 2, MidpointRounding.AwayFromZero)
                        If IRSIskYZDZ5 <> 0 Then Dim IskFark1 As Decimal = TUTARI - (IRSHARISKYTUT1 + IRSHARISKYTUT2 + IRSHARISKYTUT3 + IRSHARISKYTUT4) : IRSHARISKYTUT5 = Math.Round((IskFark1 * IRSIskYZDZ5), 2, MidpointRounding.AwayFromZero)
                        IrsIskToplam += (IRSHARISKYTUT1 + IRSHARISKYTUT2 + IRSHARISKYTUT3 + IRSHARISKYTUT4 + IRSHARISKYTUT5)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT1", IRSHARISKYTUT1)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT2", IRSHARISKYTUT2)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT3", IRSHARISKYTUT3)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT4", IRSHARISKYTUT4)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT5", IRSHARISKYTUT5)
                        IRSHARISKTOP = IRSHARISKYTUT1 + IRSHARISKYTUT2 + IRSHARISKYTUT3 + IRSHARISKYTUT4 + IRSHARISKYTUT5
                        ' IRSHARISKTOP1 is the net after line discounts (855.00 in the example
                        ' above) and becomes the KDV base after the steps below.
                        IRSHARISKTOP1 = TUTARI - (IRSHARISKTOP)
                        If Skonto <> 0 Then
                            ' The row's Skonto share is formatted to two decimals and converted
                            ' back to Decimal for the cell, while KalemiskYuz adds the unrounded
                            ' value. Example: net 855 with Skonto 2 gives 17.10, leaving a net of
                            ' 837.90.
                            IRSHARDIGERIND = (((IRSHARISKTOP1) * Skonto) / 100).ToString("n2")
                            GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDIGERIND", IRSHARDIGERIND)
                            KalemiskYuz += (IRSHARISKTOP1 * Skonto) / 100
                            IRSHARISKTOP1 -= ((IRSHARISKTOP1 * Skonto) / 100)
                        End If
                        YanBekle = True
                        ' With the OTV flag checked, OTV is taken on the amount after line
                        ' discounts but before Skonto and is added to the KDV base, so KDV is also
                        ' charged on OTV. Example: 855 at 10% OTV is 85.50, giving a base of
                        ' 837.90 + 85.50 = 923.40.
                        If txtIrsFisOtvFlag.Checked Then
                            IRSHARISKTOP1 += OTV
                            OTV = Math.Round(((TUTARI - (IRSHARISKYTUT1 + IRSHARISKYTUT2 + IRSHARISKYTUT3 + IRSHARISKYTUT4 + IRSHARISKYTUT5)) * IRSHAROTVORAN), 2, MidpointRounding.AwayFromZero)
                            IrsOtv += OTV
                            IRSHARISKTOP1 += OTV
                            ' KDV is not rounded here, so the row and footer KDV can carry more
                            ' than two decimals.
                            KDV = IRSHARISKTOP1 * IRSHARKDVYUZ
                            IrsMatrah += IRSHARISKTOP1
                        Else
                            ' With the flag unchecked the running OTV total is reset to zero and
                            ' KDV is taken on the net alone.
                            IrsOtv = 0
                            KDV = IRSHARISKTOP1 * IRSHARKDVYUZ
                            IrsMatrah += IRSHARISKTOP1
                        End If
                        YanBekle = False
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPOTV", OTV)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKDVMATRAH", IRSHARISKTOP1)
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKDVTUTAR", KDV)
                        ' The total discount of a row is its line discounts plus its Skonto share.
                        GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPLAMIND", (IRSHARISKTOP + IRSHARDIGERIND))
                        YanBekle = True
                        ' IrsAra sums gross amounts before any discount.
                        IrsAra += TUTARI
                        IrsVergiTop += KDV
                End Select
            Next
            IRSFISMALTOP2.Text = IrsAra
            txtIrsFisMalTop.Text = IrsAra
            ' The footer discount total includes the Skonto shares, while txtIrsFisKalIndYTop
            ' holds only the line discounts.
            IRSFISINDTOP.Text = IrsIskToplam + KalemiskYuz
            txtIrsFisKalIndYTop.Text = IrsIskToplam
            IRSFISKDVTUTARI2.Text = IrsVergiTop
            ' txtIrsFisKdvTutari is set before txtIrsFisTopOtv, so the TextChanged handler of the
            ' OTV field sums the new KDV total.
            txtIrsFisKdvTutari.Text = IrsVergiTop
            txtIrsFisKdvMatrahi.Text = IrsMatrah
            txtIrsFisTopOtv.Text = IrsOtv
            ' The subtotal and grand total are both base plus KDV. When the flag is checked, OTV
            ' is already inside the base.
            txtIrsFisAraToplam.Text = IrsMatrah + IrsVergiTop
            IRSFISGENTOPLAM2.Text = IrsMatrah + IrsVergiTop
            txtIrsFisGenToplam.Text = IrsMatrah + IrsVergiTop
            IRSFISGENMASTOP2.Text = txtIrsFisKdvMatrahi.Text
            ''kdvyüzdesii matrahının kdv tutarının toplamı
            dt = New DataTable
            ' The summary table holds one row per distinct KDV rate, with the rate kept as a
            ' percentage, not a fraction.
            dt.Columns.Add("KDVYUZ", GetType(Decimal))
            dt.Columns.Add("KDVMATRAH", GetType(Decimal))
            dt.Columns.Add("KDVTUTAR", GetType(Decimal))
            GridControl4.DataSource = dt
            For kt = 0 To GridViewIrsaliyeKalem.DataRowCount - 1
                Select Case GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKODTIP").ToString.Trim
                    Case "1", "", "2"
                        ' The same fallback to the form rate applies here, and rows whose rate is
                        ' zero are left out of the summary.
                        Dim DRKDVYUZ As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVYUZ").ToString().Trim = "", CDec(txtIrsFisKdvOrani.Text.Trim), CDec(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVYUZ").ToString().Trim))
                        Dim DRKDVMATRAH As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVMATRAH").ToString().Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVMATRAH").ToString().Trim))
                        Dim DRKDVTUTAR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVTUTAR").ToString().Trim = "", 0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(kt, "IRSHARKDVTUTAR").ToString().Trim))
                        Dim TMPKDVYUZ, TMPKDVMATRAH, TMPKDVTUTAR As Decimal
                        If DRKDVYUZ = 0 Then Continue For
                        ' A linear search finds the row with the same rate; if one is found, the
                        ' base and amount are added to it, otherwise a new row is appended.
                        ' Example: rows at 18% with 100/18 and 50/9 plus one row at 8% end as two
                        ' rows, the 18% row holding 150/27.
                        If dt.Rows.Count = 0 Then
                            dt.Rows.Add(DRKDVYUZ, DRKDVMATRAH, DRKDVTUTAR)
                        Else
                            TMPKDVYUZ = 0 : TMPKDVMATRAH = 0 : TMPKDVTUTAR = 0
                            Dim Sira As Integer = -1
                            For st = 0 To dt.Rows.Count - 1
                                ' The TMP values keep those of the row being compared, so once the
                                ' loop exits on a match they hold the matched row's current sums
                                ' used at 118.
                                TMPKDVYUZ = dt.Rows(st)("KDVYUZ").ToString : TMPKDVMATRAH = If(dt.Rows(st)("KDVMATRAH").ToString.Trim = "", 0, CDec(dt.Rows(st)("KDVMATRAH").ToString.Trim)) : TMPKDVTUTAR = If(dt.Rows(st)("KDVTUTAR").ToString.Trim = "", 0, CDec(dt.Rows(st)("KDVTUTAR").ToString.Trim))
                                If DRKDVYUZ = TMPKDVYUZ Then Sira = st : Exit For
                            Next
                            If Sira = -1 Then
                                dt.Rows.Add(DRKDVYUZ, DRKDVMATRAH, DRKDVTUTAR)
                                Continue For
                            End If
                            dt.Rows(Sira)("KDVMATRAH") = TMPKDVMATRAH + DRKDVMATRAH
                            dt.Rows(Sira)("KDVTUTAR") = DRKDVTUTAR + TMPKDVTUTAR
                        End If
                End Select
            Next
            ' The same table is bound again after it is filled.
            GridControl4.DataSource = dt
            ' The currency totals run last, after the footer fields and the summary table are set.
            irsaliye_alttoplamDoviz()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After a deletion the stock balance control follows the row that now has the focus, and then
    ''' all totals are recomputed. Errors here are swallowed without a message.
    ''' </summary>
    Private Sub GridViewIrsaliyeKalem_RowDeleted(sender As Object, e As DevExpress.Data.RowDeletedEventArgs) Handles GridViewIrsaliyeKalem.RowDeleted
        Try
            If GridViewIrsaliyeKalem.FocusedRowHandle >= 0 Then
                ' A blank kind is treated as 1. A non-numeric kind makes CInt throw, and the Catch
                ' absorbs that.
                Dim KodT As ObredexCommon.Obredex.Enums.Eta.KodTipi = If(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "", 1, CInt(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP")))
                If KodT = 1 Then
                    ' Only kind 1 shows a stock balance. Other kinds, and a negative focus handle
                    ' (no data row focused), clear the control with an empty code.
                    UserStokBakiye1.Getir(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim)
                Else
                    UserStokBakiye1.Getir("")
                End If
            Else
                UserStokBakiye1.Getir("")
            End If
            irsaliye_alttoplam()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same focus logic as the RowDeleted handler but does not recompute totals, and it
    ''' reports errors through Msg.Hata.
    ''' </summary>
    Private Sub GridViewIrsaliyeKalem_FocusedRowObjectChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowObjectChangedEventArgs) Handles GridViewIrsaliyeKalem.FocusedRowObjectChanged
        Try
            If GridViewIrsaliyeKalem.FocusedRowHandle >= 0 Then
                Dim KodT As ObredexCommon.Obredex.Enums.Eta.KodTipi = If(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "", 1, CInt(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP")))
                If KodT = 1 Then
                    UserStokBakiye1.Getir(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim)
                Else
                    UserStokBakiye1.Getir("")
                End If
            Else
                UserStokBakiye1.Getir("")
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub barkod_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles barkod.ButtonClick
        Try
            Dim IRSHARSTKKOD As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim
            Dim TMPBARKODNO As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARBARKOD").ToString.Trim
            ' The barcode picker opens only for kind "1" or blank. On OK, the BarkodKod of the
            ' first selected result goes into the focused row.
            If GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "1" Or GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim = "" Then
                Using fc As New ObredexStokForms.FrmListStkBarkod(True)
                    If fc.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARBARKOD", fc.Result(0).BarkodKod)
                    End If
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub secfiyat_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles secfiyat.ButtonClick
        Try
            Dim IRSHARSTKKOD As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim
            Dim IRSHARKODTIP As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString.Trim
            ' The price picker needs kind "1" or blank and a stock code. On OK, it writes StkFiyNo
            ' of the first result into IRSHARFIYTIP; otherwise the user is asked to pick a
            ' product.
            If (IRSHARKODTIP = "1" Or IRSHARKODTIP = "") And IRSHARSTKKOD <> "" Then
                Using fc As New ObredexForms.FrmListStkFiyat(IRSHARSTKKOD)
                    If fc.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHARFIYTIP", fc.Result(0).StkFiyNo)
                    End If
                End Using
            Else
                Msg.Mesaj("Lütfen Ürün Seçimi Yapınız ...", True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtIrsFisTopOtv_TextChanged(sender As Object, e As EventArgs) Handles txtIrsFisTopOtv.TextChanged
        Try
            ' Both combined tax fields get OTV total plus KDV total. A non-numeric text makes CDec
            ' throw, and the silent Catch then leaves both fields unchanged.
            txtIrsFisEkVergiTop.Text = CDec(txtIrsFisTopOtv.Text.Trim) + CDec(txtIrsFisKdvTutari.Text.Trim)
            txtOdenecekVergi.Text = CDec(txtIrsFisTopOtv.Text.Trim) + CDec(txtIrsFisKdvTutari.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles both the OTV flag and the KDV-included flag. Each toggle recomputes all totals.
    ''' </summary>
    Private Sub IRSFISKDVDAHILFLAG_CheckedChanged(sender As Object, e As EventArgs) Handles txtIrsFisOtvFlag.CheckedChanged, txtIrsFisKdvDahilFlag.CheckedChanged
        Try
            irsaliye_alttoplam()
        Catch ex As Exception

        End Try
    End Sub
End Class
