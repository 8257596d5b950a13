' Handles the waybill form's toolbar, grid and editor events: cancelling a saved waybill, stepping
' through saved waybills, opening linked customer, product, service, stock-slip and invoice forms,
' printing, and keeping the general discount percentage and amount in step. Database work goes
' through the shared connection Baglan: each handler closes it if it is already open, opens it
' again, and closes it on every exit path, including the error handlers. Cancellation checks the
' form fields first, then repeats the key checks against the database inside one transaction
' before it changes anything. The reference-number TextChanged handler turns off the cancel,
' print, info and navigation buttons while no saved waybill is loaded.
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Data.Eta
Imports ObredexCommon.Obredex.Yetki
Imports DevExpress.XtraEditors

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

#Region "BUTON EVENTS"
#Region "NAVBAR"
    ''' <summary>
    ''' Cancels the loaded waybill. Each check below ends the handler with a message and no database
    ''' work, and all writes happen in one transaction that is either committed whole or rolled back
    ''' whole.
    ''' </summary>
    Private Sub btnIptal_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIptal.ItemClick 'İPTAL
        Try
            'YETKİ KONTROL
            If Not Yetki.Irsaliye(m_Iptal, True) Then Exit Sub

            ' A blank or 0 reference number means the form holds a waybill that has not been saved
            ' yet, so there is no row to cancel.
            If txtIrsFisRefNo.Text.Trim = "" Or txtIrsFisRefNo.Text.Trim = "0" Then
                Msg.Mesaj("Ekrandaki Bilgi Kayıt Edilmemiş ...", True)
                Exit Sub
            End If


            If txtFatFisIptalFlag.Checked = True Then
                Msg.Mesaj("Ekrandaki İrsaliye Zaten İptal Edilmiş ...", True)
                Exit Sub
            End If

            ' This uses the invoiced flag as it was when the form was loaded. The same flag is
            ' read again from the database inside the transaction, in case the waybill was
            ' invoiced after loading.
            If txtIrsFisFatFlag.Checked = True Then
                Msg.Mesaj("Faturalaşmış İrsaliye Üzerinde İptal İşlemi Gerçekleştirilemez ...", True)
                Exit Sub
            End If

            ' A blank level counts as 0. The cancel is refused when the record's level is below
            ' KulSevNo; for example, a record at level 2 with KulSevNo 3 is refused, while level 3
            ' or higher goes on.
            If (If(txtIrsFisSevNo.Text.Trim = "", 0, CInt(txtIrsFisSevNo.Text.Trim))) < KulSevNo Then
                Msg.Mesaj(Msg.Seviye, True)
                Exit Sub
            End If

            If Msg.Sor(Msg.AskCancel, True) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            Dim irsrefno As Integer = 0
            Dim stkref As Integer = 0

            ' The check above already returned for blank and 0, so this always takes the CInt
            ' branch in practice.
            If txtIrsFisRefNo.Text.Trim = "" Or txtIrsFisRefNo.Text.Trim = "0" Then
                irsrefno = 0
            Else
                irsrefno = CInt(txtIrsFisRefNo.Text.Trim)
            End If

            ' Closing and reopening gives the transaction a freshly opened connection, whatever
            ' state earlier handlers left it in.
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmdRol As New SqlClient.SqlCommand
            cmdRol.Connection = Baglan

            Dim SQLTran As SqlClient.SqlTransaction
            SQLTran = Baglan.BeginTransaction
            cmdRol.Transaction = SQLTran

            Try
                cmdRol.CommandText = "select * from LOCKTABLE WHERE LOCKMODUL=6"
                cmdRol.ExecuteNonQuery()
                ' Deleting the LOCKTABLE rows for modules 6 and 1 inside the transaction holds
                ' locks on them until commit or rollback. Other transactions that touch the same
                ' rows wait, and a rollback restores the rows.
                cmdRol.CommandText = "DELETE FROM LOCKTABLE WHERE LOCKMODUL=6"
                cmdRol.ExecuteNonQuery()
                cmdRol.CommandText = "select * from LOCKTABLE WHERE LOCKMODUL=1"
                cmdRol.ExecuteNonQuery()
                cmdRol.CommandText = "DELETE FROM LOCKTABLE WHERE LOCKMODUL=1"
                cmdRol.ExecuteNonQuery()

                ' The waybill is read again from the database, so the decision uses the current
                ' flags and the linked stock-slip reference rather than the form's copies.
                cmdRol.CommandText = "SELECT TOP 1 IRSFISIPTALFLAG,IRSFISFATFLAG,IRSFISSTKREFNO FROM IRSFIS WHERE IRSFISREFNO='" & irsrefno & "'"
                Dim drrr As SqlClient.SqlDataReader = cmdRol.ExecuteReader
                If drrr.Read = True Then
                    stkref = drrr.Item("IRSFISSTKREFNO").ToString.Trim
                    ' If the waybill was invoiced since loading, the transaction is rolled back
                    ' and the connection closed before the handler returns, so the deleted lock
                    ' rows come back.
                    If drrr.Item("IRSFISFATFLAG").ToString.Trim = "1" Then
                        drrr.Close()
                        Try
                            SQLTran.Rollback()
                        Catch ex1 As Exception

                        End Try
                        If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                        Msg.Mesaj("İrsaliye Fişi Faturalaştırılmış ...", True)
                        Exit Sub
                    End If

                    drrr.Close()
                Else
                    drrr.Close()
                    Try
                        SQLTran.Rollback()
                    Catch ex1 As Exception

                    End Try
                    If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("İrsaliye Tabloda Bulunamadı ...", True)
                    Exit Sub
                End If

                ' The header is flagged as cancelled and its stock-slip link is reset to 0, while
                ' stkref keeps the old value for the clean-up below.
                cmdRol.CommandText = "UPDATE IRSFIS SET IRSFISIPTALFLAG=1,IRSFISSTKREFNO=0 WHERE IRSFISREFNO='" & irsrefno & "'"
                cmdRol.ExecuteNonQuery()

                ' The line rows and the totals row that share this reference number are flagged as
                ' cancelled too, so header, lines and totals agree.
                cmdRol.CommandText = "UPDATE IRSHAR SET IRSHARIPTALFLAG=1 WHERE IRSHARREFNO='" & irsrefno & "'"
                cmdRol.ExecuteNonQuery()

                cmdRol.CommandText = "UPDATE IRSFISTOPLAM SET IFTIPTALFLAG=1 WHERE IFTREFNO='" & irsrefno & "'"
                cmdRol.ExecuteNonQuery()

                ' In SirketName's database, orders that were marked as turned into this waybill
                ' are unlinked. Their waybill reference, flag and date are reset, so the orders
                ' can be used again.
                cmdRol.CommandText = "UPDATE " & SirketName & "..SIPFIS SET SIPFISIRSREFNO=0,SIPFISIRSFLAG=0,SIPFISIRSTAR='' WHERE SIPFISIRSREFNO='" & irsrefno & "' AND SIPFISIRSFLAG=1"
                cmdRol.ExecuteNonQuery()

                Dim STKHAR As New DataTable
                ' A stock-slip clean-up runs only when the waybill was linked to one. With stkref
                ' 0 the stock tables are left as they are.
                If stkref <> 0 Then
                    cmdRol.CommandText = "DELETE FROM STKFIS WHERE STKFISREFNO='" & stkref & "'"
                    cmdRol.ExecuteNonQuery()

                    ' The distinct stock codes are collected before the lines are deleted, because
                    ' the rows are gone afterwards. GROUP BY means each code is passed to
                    ' Mizan.Stok only once, even when several lines share it.
                    cmdRol.CommandText = "select STKHARSTKKOD from STKHAR WITH(NOLOCK) WHERE STKHARREFNO='" & stkref & "' GROUP BY STKHARSTKKOD"
                    Dim adprGUN As New SqlClient.SqlDataAdapter(cmdRol)
                    adprGUN.Fill(STKHAR)

                    cmdRol.CommandText = "delete from STKHAR WHERE STKHARREFNO='" & stkref & "'"
                    cmdRol.ExecuteNonQuery()

                    ' Mizan is built on the same command, so its work runs on this connection and
                    ' inside this transaction.
                    Dim ast As New Mizan(cmdRol)

                    For i As Integer = 0 To STKHAR.Rows.Count - 1
                        ast.Stok(STKHAR.Rows(i).Item(0).ToString.Trim)
                    Next
                End If

                ' The lock rows deleted at the start are inserted again with value 0 before
                ' commit, so the table ends with one row for each of the two modules.
                cmdRol.CommandText = "INSERT INTO LOCKTABLE(LOCKMODUL,LOCKDEGER) VALUES(6,0)"
                cmdRol.ExecuteNonQuery()
                cmdRol.CommandText = "INSERT INTO LOCKTABLE(LOCKMODUL,LOCKDEGER) VALUES(1,0)"
                cmdRol.ExecuteNonQuery()

                STKHAR.Rows.Clear()

                SQLTran.Commit()
                ' eski_irsaliye is called with the cancelled reference only after the commit
                ' succeeded, while the connection is still open.
                eski_irsaliye(irsrefno)
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()

                ' The form fields are updated to match what was written: the cancelled flag is set
                ' and the stock-slip link shows 0, as the UPDATE on IRSFIS stored.
                txtFatFisIptalFlag.Checked = True
                txtIrsFisStkRefNo.Text = "0"
                Msg.Mesaj("Kayıt Başarıyla İptal Edildi ...", False)

            Catch ex As Exception
                ' Any failure inside the transaction undoes every update and delete, including the
                ' lock-row changes. The rollback sits in its own Try because it can itself throw
                ' if the transaction is no longer usable.
                Try
                    SQLTran.Rollback()
                Catch ex1 As Exception

                End Try
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Buttons that need a saved waybill follow the reference number. A blank or 0 reference turns
    ''' off info, navigation, cancel and print; any other value turns them back on. Errors here are
    ''' ignored.
    ''' </summary>
    Private Sub IRSFISREFNO_TextChanged(sender As Object, e As EventArgs) Handles txtIrsFisRefNo.TextChanged
        Try
            If txtIrsFisRefNo.Text.Trim = "" Or txtIrsFisRefNo.Text.Trim = "0" Then
                btnkayitbil.Enabled = False
                btnSonIrsaliye.Enabled = False
                btnIlkIrsaliye.Enabled = False
                btnSonraki.Enabled = False
                btnOnceki.Enabled = False

                btnIptal.Enabled = False
                btnYazdir.Enabled = False
            Else
                btnkayitbil.Enabled = True
                btnSonIrsaliye.Enabled = True
                btnIlkIrsaliye.Enabled = True

                btnSonraki.Enabled = True
                btnOnceki.Enabled = True

                btnIptal.Enabled = True
                btnYazdir.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A right-click on the grid's empty area shows PopupMenu1 instead of the grid's own menu.
    ''' e.Point is relative to the grid, so it is turned into screen coordinates for ShowPopup.
    ''' Clicks on rows or columns keep the default behaviour.
    ''' </summary>
    Private Sub GridViewIrsaliyeKalem_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) _
        Handles GridViewIrsaliyeKalem.PopupMenuShowing
        Try
            If e.HitInfo.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.EmptyArea Then
                e.Allow = False
                PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the first, previous, next and last buttons and picks the query by the
    ''' clicked item's name. Each query is limited to saved waybills with the same in/out flag,
    ''' return flag and type as the loaded one, so moving stays within one kind of waybill.
    ''' </summary>
    Private Sub btnSonraki_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles btnIlkIrsaliye.ItemClick, btnOnceki.ItemClick, btnSonIrsaliye.ItemClick, btnSonraki.ItemClick 'İLK,SON,ÖNCEKİ,SONRAKİ İRSALİYE

        Try
            'YETKİ KONTROL
            If Not Yetki.Irsaliye(m_GeciciKayit, True) Then Exit Sub

            'GEÇİCİ KAYIT KONTROL
            If bekle = True Then If Msg.Sor(Msg.AskAdd, True) <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmdGetir As New SqlClient.SqlCommand
            Dim drGetir As SqlClient.SqlDataReader
            cmdGetir.Connection = Baglan
            ' @REFNO is bound as text. Because it is compared with IRSFISREFNO, SQL Server
            ' converts it to a number, so the comparison is numeric, not alphabetical.
            cmdGetir.Parameters.AddWithValue("@REFNO", txtIrsFisRefNo.Text.Trim)
            cmdGetir.Parameters.AddWithValue("@GCFLAG", txtIrsFisGcFlag.Text.ToString.Trim)
            cmdGetir.Parameters.AddWithValue("@IADEFLAG", txtIrsFisIadeFlag.Text.ToString.Trim)
            cmdGetir.Parameters.AddWithValue("@TIPI", txtIrsFisTipi.Text.ToString.Trim)

            Select Case e.Item.Name.ToString.Trim()
                Case btnIlkIrsaliye.Name
                    cmdGetir.CommandText = "select TOP 1 IRSFISREFNO from IRSFIS WITH(NOLOCK) WHERE IRSFISGCFLAG=@GCFLAG AND IRSFISIADEFLAG=@IADEFLAG AND IRSFISTIPI=@TIPI ORDER BY IRSFISREFNO ASC" 'En küçük 
                Case btnOnceki.Name
                    ' Previous means the largest reference below the current one, and next means
                    ' the smallest above it. With saved references 48, 50 and 53 and 50 loaded,
                    ' previous gives 48 and next gives 53.
                    cmdGetir.CommandText = "select TOP 1 IRSFISREFNO from IRSFIS WITH(NOLOCK) WHERE IRSFISREFNO<@REFNO AND IRSFISGCFLAG=@GCFLAG AND IRSFISIADEFLAG=@IADEFLAG AND IRSFISTIPI=@TIPI ORDER BY IRSFISREFNO DESC"
                Case btnSonraki.Name
                    cmdGetir.CommandText = "select TOP 1 IRSFISREFNO from IRSFIS WITH(NOLOCK) WHERE IRSFISREFNO>@REFNO AND IRSFISGCFLAG=@GCFLAG AND IRSFISIADEFLAG=@IADEFLAG AND IRSFISTIPI=@TIPI ORDER BY IRSFISREFNO ASC"
                Case btnSonIrsaliye.Name
                    cmdGetir.CommandText = "select TOP 1 IRSFISREFNO from IRSFIS WITH(NOLOCK) WHERE IRSFISGCFLAG=@GCFLAG AND IRSFISIADEFLAG=@IADEFLAG AND IRSFISTIPI=@TIPI ORDER BY IRSFISREFNO DESC"
            End Select

            drGetir = cmdGetir.ExecuteReader
            Dim StkRefNo As Integer
            ' StkRefNo holds the waybill reference that was found. The reader is closed before
            ' eski_irsaliye runs, so the connection is free for its own commands.
            If drGetir.Read Then
                StkRefNo = drGetir("IRSFISREFNO").ToString.Trim()
                drGetir.Close()
                eski_irsaliye(StkRefNo)
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Else
                drGetir.Close()
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            End If
        Catch ex As Exception
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSeciliMusteriBilgileri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeciliCariKarti.ItemClick 'SECİLİ CARİ KARTI
        Try
            ' When the customer module is turned off in Config(0), nothing happens and no message
            ' is shown.
            If Config(0).MdlCari = True Then
                If Not txtIrsFisCarKod.Text.Trim = "" Then
                    Dim cr As New ObredexCariForms.FrmCariKart(Moduller.Cari, ObredexCariForms.FrmCariKart.PotType.Cari)
                    cr.Eski_carkart(txtIrsFisCarKod.Text.Trim)
                    cr.Show()
                Else
                    Msg.Mesaj("Lütfen Müşteri Seçiniz ...", True)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYeniCariKarti_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniCariKarti.ItemClick 'YENİ CARİ KARTI
        Try
            ' The new customer card opens modally with no module check, and any error is ignored
            ' without a message.
            Dim cr As New ObredexCariForms.FrmCariKart(Moduller.Cari, ObredexCariForms.FrmCariKart.PotType.Cari)
            cr.Yeni_carkart()
            cr.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnYeniStokKarti_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeniStokKarti.ItemClick 'YENİ ÜRÜN-STOK KARTI
        Try
            ' Like the customer card, the stock card opens only when the product module is enabled
            ' in Config(0), and it opens modelessly.
            If Config(0).MdlUrun = True Then
                Dim St As New ObredexStokForms.FrmStkKart
                St.Yeni_stok()
                St.Show()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYazdir.ItemClick 'YAZDIR
        Try
            'YETKİ KONTROL
            If Not Yetki.Irsaliye(m_Yazdirma, True) Then Exit Sub

            ' This opens the design-selection form for the waybill module with the current
            ' reference. The last two arguments are passed empty.
            Dim ls As New ObredexForms.FrmListDizaynTip(Design.Moduller.TICARI_IRSALIYE, txtIrsFisRefNo.Text.Trim, "", "")
            ls.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnYeni_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYeni.ItemClick 'YENİ FATURA
        Try
            'YETKİ KONTROL
            If Not Yetki.Irsaliye(m_Ekle, True) Then Exit Sub

            ' A new waybill is started only if the type list is confirmed. The first selected
            ' row's FisTipNo is passed to yeni_irsaliye.
            Dim TipList As New FrmIrsFisTipList
            If TipList.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim tip_no As Integer = TipList.Result(0).FisTipNo
                yeni_irsaliye(tip_no)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISSTKREFNO_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisStkRefNo.ButtonClick 'ÜRÜN FİŞİ İŞLEMLERİ
        Try
            ' A blank or 0 stock-slip link means this waybill has no stock slip; after a cancel
            ' the field shows 0, so this message appears.
            If txtIrsFisStkRefNo.Text.Trim = "" Or txtIrsFisStkRefNo.Text.Trim = "0" Then
                Msg.Mesaj("Ürün Fiş Bağlantısı Bulunamadı ...", True)
                Exit Sub
            End If

            ' Button 0 opens the linked stock slip itself. Any other button opens the print-design
            ' selection for the stock-slip module.
            If e.Button.Index = 0 Then
                Dim StkRefNo As String = txtIrsFisStkRefNo.Text.Trim
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Baglan
                cmd.CommandText = "SELECT COUNT(*) FROM STKFIS WHERE STKFISREFNO=@REFNO"
                cmd.Parameters.AddWithValue("@REFNO", StkRefNo)
                Dim sayi As Integer = cmd.ExecuteScalar
                ' The slip form opens only when exactly one STKFIS row has this reference. If none
                ' is found, the user gets a message instead of an empty form.
                If sayi = 1 Then
                    Dim stk As New ObredexStokForms.FrmStkFis
                    stk.EskiStkFis(StkRefNo)
                    stk.ShowDialog()
                Else
                    If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("Ürün Fişi Bulunamadı ...", True)
                    Exit Sub
                End If
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Else
                Dim stk As New ObredexForms.FrmListDizaynTip(Design.Moduller.STOK_FISI, txtIrsFisStkRefNo.Text.Trim, "", "")
                stk.ShowDialog()
            End If
        Catch ex As Exception
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISFATREFNO_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisFatRefNo.ButtonClick 'FATURA İŞLEMLERİ
        Try
            ' This mirrors the stock-slip handler for the linked invoice. A blank or 0 invoice
            ' link stops here with a message.
            If txtIrsFisFatRefNo.Text.Trim = "" Or txtIrsFisFatRefNo.Text.Trim = "0" Then
                Msg.Mesaj("Fatura Bağlantısı Bulunamadı ...", True)
                Exit Sub
            End If

            ' Button 0 opens the invoice if exactly one FATFIS row has this reference. Any other
            ' button opens the print-design selection for the invoice module.
            If e.Button.Index = 0 Then
                Dim FatRefNo As String = txtIrsFisFatRefNo.Text.Trim
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Baglan
                cmd.CommandText = "SELECT COUNT(*) FROM FATFIS WHERE FATFISREFNO=@REFNO"
                cmd.Parameters.AddWithValue("@REFNO", FatRefNo)
                Dim sayi As Integer = cmd.ExecuteScalar
                If sayi = 1 Then
                    Dim fat As New ObredexFaturaForms.FrmFatura
                    fat.EskiFatura(FatRefNo)
                    fat.ShowDialog()
                Else
                    If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
                    Msg.Mesaj("Fatura Bulunamadı ...", True)
                    Exit Sub
                End If
                If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Else
                Dim fat As New ObredexForms.FrmListDizaynTip(Design.Moduller.TICARI_FATURA, txtIrsFisFatRefNo.Text.Trim, "", "")
                fat.ShowDialog()
            End If
        Catch ex As Exception
            If Baglan.State = System.Data.ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Turns the discount percentage into an amount. The base is the goods total minus the
    ''' line-discount total, so with 1000 and 100 the base is 900, and 10% gives 90. The handler
    ''' also runs when IRSFISGENTOPLAM2 changes text.
    ''' </summary>
    Private Sub txtGenelIndirimOrani_Leave(sender As Object, e As EventArgs) Handles txtIskontoYuzde.Leave, IRSFISGENTOPLAM2.TextChanged
        Try
            Dim Yuzde As Decimal = If(txtIskontoYuzde.Text.Trim.Length = 0, 0, txtIskontoYuzde.EditValue) 'Yüzde Değeri
            Dim GenelToplam As Decimal = CDec(txtIrsFisMalTop.EditValue) - CDec(txtIrsFisKalIndYTop.EditValue) 'Mal Toplam - Satir İndirim Değeri

            ' Nothing is recalculated when the percentage or the base is 0. In that case the
            ' existing amount stays as it is and irsaliye_alttoplam is not called.
            If Yuzde <> 0 And GenelToplam <> 0 Then
                txtIskontoTutar.EditValue = ((GenelToplam * Yuzde) / 100)
                irsaliye_alttoplam()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This is the inverse of the percentage handler, on the same base. An amount of 90 on a base
    ''' of 900 gives (90 / 900) × 100 = 10%.
    ''' </summary>
    Private Sub txtGenelIndirimTutari_Leave(sender As Object, e As EventArgs) Handles txtIskontoTutar.Leave
        Try
            Dim Tutar As Decimal = If(txtIskontoTutar.Text.Trim.Length = 0, 0, txtIskontoTutar.EditValue) 'Tutar Değeri
            Dim GenelToplam As Decimal = CDec(txtIrsFisMalTop.EditValue) - CDec(txtIrsFisKalIndYTop.EditValue) 'Mal Toplam - Satir İndirim Değeri

            ' Skipping a 0 base also avoids dividing by zero. As in the percentage handler, any
            ' error is ignored without a message.
            If Tutar <> 0 And GenelToplam <> 0 Then
                txtIskontoYuzde.EditValue = ((Tutar / GenelToplam) * 100)
                irsaliye_alttoplam()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnUrunBilgi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUrunBilgi.ItemClick 'ÜRÜNBİLGİ
        Try
            ' This only works when a real data row has focus; negative handles such as the
            ' new-item row are skipped.
            If GridViewIrsaliyeKalem.FocusedRowHandle >= 0 Then
                Dim kodu As String = GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARSTKKOD").ToString.Trim
                ' A blank code type counts as 1. Type 1 opens the stock card, type 2 opens the
                ' service card, and any other value does nothing.
                Dim kodtip As String = If(GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString() = "", 1, GridViewIrsaliyeKalem.GetFocusedRowCellValue("IRSHARKODTIP").ToString())

                If CDbl(kodtip) = 1 Then
                    If kodu <> "" Then
                        If Config(0).MdlUrun = True Then
                            Dim Stok As New ObredexStokForms.FrmStkKart
                            Stok.Eski_stok(kodu)
                            Stok.Show()
                        End If
                    Else
                        Msg.Mesaj("Lütfen Ürün & Hizmet Seçimi Yapınız ...", True)
                        Exit Sub
                    End If
                ElseIf CDbl(kodtip) = 2 Then
                    ' For a service line with no code, nothing happens and no message is shown,
                    ' unlike the stock branch above.
                    If kodu <> "" Then
                        If Config(0).MdlHizmet = True Then
                            Dim Hizmet As New ObredexForms.FrmHizmetKarti
                            Hizmet.eski_hizmet(kodu)
                            Hizmet.Show()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnkayitbil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnkayitbil.ItemClick
        ' Only an empty reference gives the not-found message. A reference of 0 would pass this
        ' check, but the TextChanged handler turns off this button in that case.
        If (txtIrsFisRefNo.Text.Trim.Length > 0) Then
            Dim FisBilgi As New ObredexForms.FrmKayitBilgi(Moduller.TICARI_IRSALIYE, txtIrsFisRefNo.EditValue, "")
            FisBilgi.ShowDialog()
        Else
            Msg.Mesaj("Kayıt Bulunamadı ...", True)
        End If
    End Sub

    Private Sub ozelkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ozelkod.ButtonClick
        Try
            ' The chosen special code is written into the focused grid row's IRSHAROZKOD cell only
            ' when the list is confirmed.
            Dim list As New ObredexForms.FrmListOzkod(9, Moduller.TICARI_IRSALIYE)
            If list.ShowDialog() = Windows.Forms.DialogResult.OK Then
                GridViewIrsaliyeKalem.SetFocusedRowCellValue("IRSHAROZKOD", list.Result(0).OzKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

#End Region
End Class
