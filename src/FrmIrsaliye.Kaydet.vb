' Saves the irsaliye slip shown on the form. One handler checks permissions, header fields, the
' selected cari card and every grid line, then writes the slip inside one SQL transaction. Every
' check and every write goes through the shared connection Baglan and one SqlCommand, KkmCmd,
' which is reused for each query, so its parameter list is emptied after each reader opens. Once
' the user confirms, the grid rows are copied into IRSHAR objects and the header into one IRSFIS,
' and ManageIrsaliye.CreateIrsaliye stores them using that same command. The numbers it returns
' are written back into the form, so saving the same slip again takes the edit path.
Imports System.Data.SqlClient
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports ObredexCommon
Imports ObredexCommon.Obredex.Controls.Fatura
Imports ObredexCommon.Obredex.Controls.Hizmet
Imports ObredexCommon.Obredex.Controls.Irsaliye
Imports ObredexCommon.Obredex.Controls.Stok
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup
Imports ObredexCommon.Obredex.Data.TableSQL
Imports ObredexCommon.Obredex.Data.Obredex
Imports ObredexCommon.Obredex.Data.Obredex.Model
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Helper
Imports ObredexCommon.Obredex.Params
Imports ObredexCommon.Obredex.Print
Imports ObredexCommon.Obredex.Yetki
Imports ObredexFaturaForms.FrmFatura
Imports LanroTia.FrmIrsaliye

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Methods"

    ''' <summary>
    ''' Bound to both save buttons, and it runs in phases that must keep this order. First come
    ''' read-only checks with the connection open but no transaction, then two confirmations, then
    ''' all writes inside StkTrans. Each return after Baglan is opened closes it. Each return after
    ''' BeginTransaction rolls back before closing, so no handled return leaves the connection open
    ''' or a transaction pending. Only the Kaydet-Yeni button differs, by opening a fresh slip after
    ''' a successful save.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick, btnKaydetYeni.ItemClick
        ' Anything thrown before the transaction starts, such as CInt or CDate on text that cannot
        ' be converted, ends in the outer Catch, which closes the connection and shows the error.
        Try

            ' An empty reference number means the slip has no stored record yet, so the add
            ' permission is checked; any other text, "0" included, checks the edit permission. The
            ' RefNo step below still turns "0" into 0.
            If txtIrsFisRefNo.Text.Trim.Length = 0 Then
                If Not Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Ekle, True) Then Exit Sub
            Else
                If Not Yetki.Irsaliye(Obredex.Yetki.Irsaliye.Duzelt, True) Then Exit Sub
            End If


            Dim ConVer As New Obredex.Convert

            Dim RefNo As Integer = 0
            Dim RefNoE As Integer = 0
            Dim RefNoF As Integer = 0
            Dim RefNoN As Integer = 0

            Dim FisEvrakNo As String = txtIrsFisEvrakNo.Text.Trim
            Dim dt As New DataTable
            Dim dtOzelFlag As New DataTable
            Dim KdvOran As Integer = 0
            Dim OzelFlag As Integer = 0
            ' Removing the focused row, clearing the find panel and column filters, and moving
            ' focus out of the grid to the date box closes any open cell editor and lets
            ' DataRowCount cover every row. With a filter still active, the loops below would skip
            ' hidden rows.
            GridViewIrsaliyeKalem.FocusedRowHandle = -1
            GridViewIrsaliyeKalem.ClearFindFilter()
            GridViewIrsaliyeKalem.ClearColumnsFilter()
            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.VisibleColumns(0)
            GridViewIrsaliyeKalem.Focus()
            txtIrsFisTar.Focus()

            ' RefNo stays 0 for a slip not yet stored, and that 0 goes to every IRSHAR and IRSFIS
            ' as their reference. The stock slip reference RefNoN is read only for a stored slip.
            ' For example, ref "125" with stock ref "" gives RefNo 125 and RefNoN 0. CInt throws
            ' on non-numeric text, which lands in the outer Catch.
            If txtIrsFisRefNo.Text.Trim = "" Or txtIrsFisRefNo.Text.Trim = "0" Then
                RefNo = 0
            Else
                RefNo = CInt(txtIrsFisRefNo.Text.Trim)
                If Not (txtIrsFisStkRefNo.Text.Trim = "" Or txtIrsFisStkRefNo.Text.Trim = "0") Then
                    RefNoN = CInt(txtIrsFisStkRefNo.Text.Trim)
                End If
            End If

            ' Both status checks run before the connection is opened, so their early returns need
            ' no cleanup. A slip that is invoiced or cancelled cannot be saved from this form at
            ' all.
            If txtIrsFisFatFlag.Checked Then
                Msg.Mesaj("Faturalaştırılmış İrsaliye Üzerinde Değişiklik Yapılamaz ...", True)
                Exit Sub
            End If

            If txtFatFisIptalFlag.Checked Then
                Msg.Mesaj("İptal Edilmiş İrsaliye Üzerinde Değişiklik Yapılamaz ...", True)
                Exit Sub
            End If

            ' DonemKontrol receives the slip date and the irsaliye module, and a False result
            ' stops the save with nothing written. CDate on an empty or unreadable date throws,
            ' which lands in the outer Catch.
            If Not Obredex.Params.Controls.DonemKontrol(CDate(txtIrsFisTar.EditValue), Moduller.Irsaliye) Then Exit Sub

            ' Each of the three special codes is required only when its ParamList switch equals 1.
            ' A missing one brings up the extra-info tab and focuses that box. Codes are checked
            ' in the order 1, 2, 3, so with codes 1 and 3 both blank, only code 1 is reported on
            ' this press.
            If ParamList.Irsaliye.GFisOzelKodZorunlu1 = 1 Then
                If txtIrsFisOzKod1.Text.Trim() = "" Then
                    Msg.Hata("Lütfen Özel Kod 1 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtIrsFisOzKod1.Focus()
                    Exit Sub
                End If
            End If

            If ParamList.Irsaliye.GFisOzelKodZorunlu2 = 1 Then
                If txtIrsFisOzKod2.Text.Trim() = "" Then
                    Msg.Hata("Lütfen Özel Kod 2 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtIrsFisOzKod2.Focus()
                    Exit Sub
                End If
            End If

            If ParamList.Irsaliye.GFisOzelKodZorunlu3 = 1 Then
                If txtIrsFisOzKod3.Text.Trim() = "" Then
                    Msg.Hata("Lütfen Özel Kod 3 Giriniz ...")
                    XtraTabControl1.SelectedTabPage = tabEkBilgiler
                    txtIrsFisOzKod3.Focus()
                    Exit Sub
                End If
            End If

            ' The connection is closed first if already open, so each save starts on a fresh open
            ' connection. From here on, every return must close it again, which is why each
            ' message below is paired with Baglan.Close.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim KkmCmd As New SqlCommand
            KkmCmd.Connection = Baglan

            ' VADE İÇİN EKLENDİ
            If (txtIrsFisVadeTar.EditValue IsNot Nothing AndAlso txtIrsFisVadeTar.EditValue.ToString.Trim <> "") AndAlso
            Not txtIrsFisVadeTar.EditValue = CDate("01.01.1900") Then
                ' Runs only when a due date was entered and it is not the 01.01.1900 value this
                ' form stores for an empty date. A due date earlier than the slip date stops the
                ' save. A due date on the same day as the slip passes, since the comparison is
                ' strict.
                If CDate(txtIrsFisVadeTar.EditValue) < CDate(txtIrsFisTar.EditValue) Then
                    Msg.Mesaj("Termin Tarihi İrsaliye Tarihinden Önce Olamaz ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            End If
            ' BURAYA KADAR EKLENDİ


            If txtIrsFisCarKod.Text.Trim = "" Then
                ' The cari code must be filled before it is looked up. An empty code would only
                ' reach the "not registered" branch below with a less specific message.
                Msg.Mesaj("Dikkat Cari Seçimi Yapılmamış." & vbNewLine & "Lütfen Cari Seçimi Yapınız ...", True)
                XtraTabControl1.SelectedTabPage = tabFisBilgileri
                txtIrsFisCarKod.Focus()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            ' WHERE 1=1 lets the text from CariKisit.Sorgu() be appended as is, ahead of the AND
            ' on CARKOD. A cari card that exists but is excluded by that fragment returns no row
            ' and is reported as not registered.
            KkmCmd.CommandText = "SELECT top 1 CARKOD, CARUNVAN, CARCALFLAG, " _
                                 & "CARKARALISTEFLAG, CARUYARI FROM CARKART With(NOLOCK) WHERE 1=1 " _
            & CariKisit.Sorgu() & " AND CARKOD=@CARKOD"
            KkmCmd.Parameters.AddWithValue("@CARKOD", txtIrsFisCarKod.Text.Trim)

            Dim dr0 As SqlDataReader = KkmCmd.ExecuteReader
            ' The parameters are cleared right after execution because KkmCmd is reused for every
            ' later query. If they were kept, the next AddWithValue would add to the old list
            ' instead of starting empty.
            KkmCmd.Parameters.Clear()
            If dr0.Read = True Then
                ' CARCALFLAG "0" blocks the save, and "2" asks for confirmation where anything but
                ' OK stops. CARKARALISTEFLAG "1" then blocks as well. These returns leave dr0
                ' open, but closing the connection also ends the reader.
                If dr0("CARCALFLAG").ToString.Trim = "0" Then
                    Msg.Mesaj("Seçmiş Olduğunuz Cari Kart Çalışma Durumu Kapalı Olarak Belirtilmiş ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If

                If dr0("CARCALFLAG").ToString.Trim = "2" Then
                    If Msg.Sor("Seçmiş Olduğunuz Cari Kart İzne Bağlı Olarak Çalışmaktadır ...", True) <> DialogResult.OK Then
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        Exit Sub
                    End If
                End If

                If dr0("CARKARALISTEFLAG").ToString.Trim = "1" Then
                    Msg.Mesaj("Seçmiş Olduğunu Cari Kart Kara Liste Olarak İşaretlenmiş ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If

                ' A non-empty CARUYARI text is only shown; it never stops the save. The reader is
                ' closed after all flag checks, because KkmCmd cannot run another query while it
                ' is open.
                If dr0("CARUYARI").ToString.Trim <> "" Then
                    Msg.Mesaj(dr0("CARUYARI").ToString.Trim, False)
                End If
                dr0.Close()
            Else
                ' A missing row covers both an unknown cari code and one filtered out by the
                ' CariKisit restriction.
                dr0.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Seçmiş Olduğunuz Cari Kart Tabloda Kayıtlı Değil ...", True)
                Exit Sub
            End If


            ' Ekler is built on the same KkmCmd, so its depot lookup in the line loop runs on the
            ' same open connection, before any transaction exists.
            Dim Ekler As New Obredex.Data.Eta.Controls(KkmCmd)

            ' noCariKartFlag starts True and becomes False the first time the user accepts saving
            ' without a stock card or stock slip type. It decides later whether the LOCKMODUL=1
            ' step runs. IRSHAR_KALEMSAYISI counts lines that have a code; UrunSorFlag counts
            ' stock cards found.
            Dim UrunSorFlag As Integer = 0
            Dim noCariKartFlag As Boolean = True
            Dim noCariDepoFlag As Integer = 0
            Dim noCariStkKodFlag As Boolean = True
            Dim IRSHAR_KALEMSAYISI As Integer = 0


            Dim manageirsaliye As ManageIrsaliye
            Dim StkTrans As SqlTransaction

            ' First pass over the grid, which only checks and writes nothing to the database. The
            ' first failing row stops the save. That row and the relevant column are focused with
            ' the editor open, so the user lands on the bad cell.
            For i As Integer = 0 To GridViewIrsaliyeKalem.DataRowCount - 1

                Dim TmpStkKod As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKKOD").ToString().Trim()
                ' A blank row depot falls back to the header main depot. The untrimmed text is
                ' compared with "", so a cell holding only spaces is kept as it is rather than
                ' replaced.
                Dim TmpDepoKod As String = If(
                GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDEPOKOD").ToString = "",
                txtIrsFisAnaDepo.Text.Trim,
                GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDEPOKOD").ToString())

                Dim TmpKodTip As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKODTIP").ToString().Trim
                If TmpKodTip Is Nothing Then
                    TmpKodTip = ""
                End If


                ' Blank quantity, price and amount cells become 0. Text that CDec cannot read,
                ' such as letters, throws, and this pre-transaction error ends in the outer Catch.
                Dim TmpIRSHARMIKTAR As Decimal = If(
                    GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR").ToString().Trim = "",
                    0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR").ToString().Trim))

                Dim TmpIRSHARFIYAT As Decimal = If(
                    GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARFIYAT").ToString().Trim = "",
                    0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARFIYAT").ToString().Trim))

                Dim TmpIRSHARTUTAR As Decimal = If(
                    GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim = "",
                    0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim))

                ' A row with a code but no type is set to type 1 in both the grid and TmpKodTip,
                ' so the stock-card checks below apply to it. YanBekle is lowered only around this
                ' grid write and is True afterwards, whatever it was before.
                If TmpStkKod <> "" And TmpKodTip = "" Then
                    YanBekle = False
                    GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKODTIP", 1)
                    TmpKodTip = "1"
                    YanBekle = True
                End If
                ' The three checks form one ElseIf chain, so a row reports at most one problem per
                ' press. A row with a type but no code is always rejected. Rows with neither code
                ' nor type pass untouched and are later skipped.
                If TmpStkKod = "" And (TmpKodTip = "1" Or TmpKodTip = "2") Then
                    Msg.Mesaj("Lütfen Ürün Seçimi Yapınız ...", True)
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    GridViewIrsaliyeKalem.FocusedRowHandle = i
                    GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARSTKKOD")
                    GridViewIrsaliyeKalem.ShowEditor()
                    Exit Sub
                ElseIf TmpIRSHARMIKTAR <= 0 And TmpStkKod <> "" And (TmpKodTip = "1" Or TmpKodTip = "2") Then
                    If TipGenel.IRSGENFTTIP = 1 Then
                        If ParamList.Irsaliye.GAlisIrsaliyeMiktarsizGiriseIzinVer = 0 Then
                            Msg.Mesaj("Geçersiz Miktar Girişi ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARMIKTAR")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    ElseIf TipGenel.IRSGENFTTIP = 2 Then
                        If ParamList.Irsaliye.GSatisIrsaliyeMiktarsizGiriseIzinVer = 0 Then
                            Msg.Mesaj("Geçersiz Miktar Girişi ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARMIKTAR")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    End If
                ElseIf TmpIRSHARFIYAT <= 0 And TmpStkKod <> "" And (TmpKodTip = "1" Or TmpKodTip = "2") Then
                    If TipGenel.IRSGENFTTIP = 1 Then
                        If ParamList.Irsaliye.GAlisIrsaliyeBedelsizGiriseIzinVer = 0 Then
                            Msg.Mesaj("Geçersiz Fiyat Girişi ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARFIYAT")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    ElseIf TipGenel.IRSGENFTTIP = 2 Then
                        If ParamList.Irsaliye.GSatisIrsaliyeBedelsizGiriseIzinVer = 0 Then
                            Msg.Mesaj("Geçersiz Fiyat Girişi ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARFIYAT")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    End If

                End If

                ' Depot and stock-card checks apply only to type 1 rows with a code. A blank depot
                ' is refused outright only when KAnaDepoKoduBosOlabilir is 0. When a blank depot
                ' is allowed, it still goes through Ekler.Depo in the Else branch.
                If TmpKodTip = "1" And TmpStkKod <> "" Then

                    If TmpDepoKod = "" And ParamList.Depo.KAnaDepoKoduBosOlabilir = 0 Then
                        Msg.Mesaj("Lütfen Depo Kodu Belirtiniz ...", True)
                        If Baglan.State = ConnectionState.Open Then Baglan.Close()
                        GridViewIrsaliyeKalem.FocusedRowHandle = i
                        GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARDEPOKOD")
                        GridViewIrsaliyeKalem.ShowEditor()
                        Exit Sub
                    Else
                        ' Ekler.Depo runs its lookup on KkmCmd. A False result means the code was
                        ' not found, and the row's depot cell is focused.
                        If Not Ekler.Depo(TmpDepoKod) Then 'depo
                            dr0.Close()
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Msg.Mesaj("Belirtmiş Olduğunuz Depo Kodu Tabloda Kayıtlı Değil ...", True)
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARDEPOKOD")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    End If

                    ' Looks up the stock card by exact code. STKCALFLAG "0" blocks the save. These
                    ' returns close the connection with dr0 still open, which also ends the
                    ' reader.
                    KkmCmd.CommandText = "select TOP 1 STKKOD,STKCALFLAG FROM STKKART WITH(NOLOCK) WHERE " _
                    & "STKKOD=@STKKOD"
                    KkmCmd.Parameters.AddWithValue("@STKKOD", TmpStkKod)

                    dr0 = KkmCmd.ExecuteReader
                    KkmCmd.Parameters.Clear()
                    If dr0.Read = True Then
                        If dr0("STKCALFLAG").ToString.Trim = "0" Then
                            Msg.Mesaj("Seçmiş Olduğunuz Ürün Kartı Çalışma Durumu Kapalı Olarak İşaretlenmiş ...", True)
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARSTKKOD")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If

                        ' STKCALFLAG "2" means the card may be used only with approval. The user
                        ' must answer OK, and any other answer focuses the code cell and stops the
                        ' save.
                        If dr0("STKCALFLAG").ToString.Trim = "2" Then
                            If Msg.Sor("Seçmiş Olduğunuz Ürün Kartı İzne Bağlı Olarak Çalışmaktadır ...", True) <> DialogResult.OK Then
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                GridViewIrsaliyeKalem.FocusedRowHandle = i
                                GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARSTKKOD")
                                GridViewIrsaliyeKalem.ShowEditor()
                                Exit Sub
                            End If
                        End If

                        dr0.Close()
                        ' Counts type 1 rows whose stock card exists; a missing card does not
                        ' increase it.
                        UrunSorFlag += 1
                    Else
                        dr0.Close()
                        ' A missing stock card is asked about only once per save, and the message
                        ' shows the 1-based row number (grid index 2 shows as row 3). After OK,
                        ' noCariKartFlag is False and later missing cards are accepted silently.
                        ' For example, if rows 2 and 5 are both unknown, only row 2 is asked
                        ' about.
                        If noCariKartFlag = True Then
                            Dim Result2 As DialogResult = Msg.Sor((i + 1).ToString().Trim() & " Nolu Satırda Belirtmiş Olduğunuz Ürün Kartı Tabloda Kayıtlı Değil." _
                                                                    & vbNewLine & "Bu Durumda Stok Fiş Kaydı Yapılamaz." _
                                                                    & vbNewLine & "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True)

                            If Result2 = DialogResult.OK Then
                                noCariKartFlag = False
                            Else
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                GridViewIrsaliyeKalem.FocusedRowHandle = i
                                GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARSTKKOD")
                                GridViewIrsaliyeKalem.ShowEditor()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Closes the reader on every path of the stock branch. Closing an already
                    ' closed SqlDataReader has no effect, and the next query on KkmCmd needs it
                    ' closed.
                    dr0.Close()

                ElseIf TmpKodTip = "2" And TmpStkKod <> "" Then

                    'Sadece Kod Leri Kontrol Ediyoruz
                    KkmCmd.CommandText = "select TOP 1 HIZKOD from HIZMET WITH(NOLOCK) WHERE HIZKOD=@HIZKOD"
                    ' Unlike stock rows, service codes get no depot or status check. A missing
                    ' service card is asked about for every row, not just once, and it does not
                    ' change noCariKartFlag.
                    KkmCmd.Parameters.AddWithValue("@HIZKOD", TmpStkKod)

                    dr0 = KkmCmd.ExecuteReader
                    KkmCmd.Parameters.Clear()
                    If dr0.Read = False Then
                        dr0.Close()
                        Dim result As DialogResult = Msg.Sor(
                            "Belirtmiş Olduğunuz Hizmet Kartı Tabloda Kayıtlı Değil." & vbNewLine &
                            "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True)
                        If result <> DialogResult.OK Then
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            GridViewIrsaliyeKalem.FocusedRowHandle = i
                            GridViewIrsaliyeKalem.FocusedColumn = GridViewIrsaliyeKalem.Columns("IRSHARSTKKOD")
                            GridViewIrsaliyeKalem.ShowEditor()
                            Exit Sub
                        End If
                    Else
                        dr0.Close()
                    End If

                End If

                ' Counts every row with a code, stock or service, so a slip made only of service
                ' lines still counts as having lines.
                If TmpStkKod <> "" Then
                    IRSHAR_KALEMSAYISI += 1
                End If

            Next


            ' Carrier fields (code, title, tax id, deliverer) and driver fields (code, name,
            ' surname, id) are mutually exclusive. For example, a carrier code together with a
            ' driver name is refused, while either group alone, or neither, is accepted.
            If (txtTasiyiciKod.Text.Trim <> "" Or txtTasiyiciUnvan.Text.Trim <> "" Or txtVergiKimlikNo.Text.Trim <> "" Or txtTeslimEden.Text.Trim <> "") And (txtSurucuKodu.Text.Trim <> "" Or txtSurucuAdi.Text.Trim <> "" Or txtSurucuSoyadı.Text.Trim <> "" Or txtSurucuTcNo.Text.Trim <> "") Then
                Msg.Mesaj("Sadece Taşıyıcı Veya Sürücü Bilgileri Belirtilmelidir.", True)
                XtraTabControl1.SelectedTabPage = tabTasiyici
                txtTasiyiciKod.Focus()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            ' The required length depends on the id type. Index 0 needs exactly 10 characters and
            ' index 1 needs 11, and a blank number passes both. Only the trimmed length is
            ' compared.
            If txtVergiKimlikTipi.SelectedIndex = 0 Then
                If Not txtVergiKimlikNo.Text.Trim.Length = 10 And txtVergiKimlikNo.Text.Trim <> "" Then
                    Msg.Mesaj("Vergi / Kimlik No Alanı 10 Hane Olması Gerekmektedir ...", True)
                    XtraTabControl1.SelectedTabPage = tabTasiyici
                    txtVergiKimlikNo.Focus()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            End If

            If txtVergiKimlikTipi.SelectedIndex = 1 Then
                If Not txtVergiKimlikNo.Text.Trim.Length = 11 And txtVergiKimlikNo.Text.Trim <> "" Then
                    Msg.Mesaj("Vergi / Kimlik No Alanı 11 Hane Olması Gerekmektedir ...", True)
                    XtraTabControl1.SelectedTabPage = tabTasiyici
                    txtVergiKimlikNo.Focus()
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            End If

            ' A driver id, when given, must be exactly 11 characters after trimming; a blank one
            ' passes.
            If txtSurucuTcNo.Text.Trim <> "" And txtSurucuTcNo.Text.Trim.Length <> 11 Then
                Msg.Mesaj("Sürücü T.C. Kimlik No Alanı 11 Hane Olması Gerekmektedir", True)
                XtraTabControl1.SelectedTabPage = tabTasiyici
                txtSurucuTcNo.Focus()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            'DETAY KONTROL  BİTİŞ
            If IRSHAR_KALEMSAYISI = 0 Then
                ' A slip with no coded lines can still be saved, but only after explicit
                ' confirmation. Such a save sends an empty IRSHAR list.
                Dim SorDetay = Msg.Sor(
                    "Kayıt Edilecek Kalem Bilgisi Bulunamadı." & vbNewLine &
                    "Yinede Kayıt İşlemine Devam Etmek İstediğinizden Emin misiniz ...", True)
                If SorDetay <> DialogResult.OK Then
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If
            End If

            ' A general save confirmation comes last, after all checks, so a cancel here still
            ' leaves the database untouched.
            Dim alert1 = Msg.Sor(Msg.AskSave, False)
            If alert1 <> DialogResult.OK Then
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Exit Sub
            End If

            ' ManageIrsaliye receives the same KkmCmd that the transaction is attached to just
            ' below, along with the master name, user code and staff number taken from Islemler.
            manageirsaliye = New ManageIrsaliye(KkmCmd,
                               Islemler.MasterName, Islemler.KulKod, Islemler.KulSevNo)

            ' A blank time is filled with the current hour and minute before saving, and the form
            ' keeps that value after the save.
            If txtIrsFisSaat.Text.Trim = "" Then
                txtIrsFisSaat.Text = Now.ToString("HH:mm")
            End If

            ' With a local transaction open on Baglan, SqlClient refuses any command on that
            ' connection without the transaction set. So KkmCmd.Transaction is assigned at once,
            ' before the first write.
            StkTrans = Baglan.BeginTransaction()
            KkmCmd.Transaction = StkTrans

            ' Everything from here runs inside StkTrans. Any exception rolls it back in the Catch
            ' below, and the three handled returns roll back themselves.
            Try

                Dim tmpRefEtaNo As Integer = 0


                ' The LOCKTABLE rows for module 6 are read and then deleted inside the
                ' transaction, so a rollback restores them. ExecuteNonQuery on the SELECT returns
                ' no rows to the code.
                KkmCmd.CommandText = "select * from LOCKTABLE WHERE LOCKMODUL=6"
                KkmCmd.ExecuteNonQuery()
                KkmCmd.CommandText = "DELETE FROM LOCKTABLE WHERE LOCKMODUL=6"
                KkmCmd.ExecuteNonQuery()


                ' Reads the slip type's IRSFTEVRAKNO into tmpRefEtaNo and its IRSFTSTKFTNO into
                ' KdvOran. In what follows, KdvOran is used only as the linked stock slip type
                ' number.
                KkmCmd.CommandText = "select IRSFTEVRAKNO,IRSFTSTKFTNO from IRSFISTIP" _
                                                & " WITH(NOLOCK) WHERE IRSFTNO=@IRSFTNO"
                KkmCmd.Parameters.AddWithValue("@IRSFTNO", txtIrsFisTipi.Text.Trim)
                dr0 = KkmCmd.ExecuteReader
                KkmCmd.Parameters.Clear()

                If dr0.Read = True Then
                    ' ToString on a NULL column gives an empty string, and CInt of "" throws. A
                    ' type row with an empty number therefore ends in the inner Catch with a
                    ' rollback.
                    tmpRefEtaNo = CInt(dr0("IRSFTEVRAKNO").ToString.Trim)
                    KdvOran = CInt(dr0("IRSFTSTKFTNO").ToString.Trim)

                    Dim RefBosAlert1 As DialogResult

                    ' A stock slip type of 0 means no stock slip can be made. The user may still
                    ' go on, which sets noCariKartFlag False. Otherwise the transaction is rolled
                    ' back, and a rollback failure is swallowed so the return still closes the
                    ' connection.
                    If KdvOran = 0 Then
                        dr0.Close()
                        RefBosAlert1 = Msg.Sor("Dikkat. İrsaliye Fişinde Ürün Fiş Tipi Belirtilmemiş ." _
                                   & vbNewLine & "Ürün Fiş Kaydı Yapılamaz." _
                                   & vbNewLine & "Yinede İrsaliye Fişi Kaydına Devam Etmek İstediğinizden Emin misiniz ...",
                                   True)

                        If RefBosAlert1 = DialogResult.OK Then
                            noCariKartFlag = False
                        Else
                            Try
                                StkTrans.Rollback()
                            Catch ex As Exception
                            End Try
                            If Baglan.State = ConnectionState.Open Then Baglan.Close()
                            Exit Sub
                        End If

                    Else
                        dr0.Close()
                        ' The integer KdvOran is built into the SQL as a quoted literal, so a type
                        ' of 12 becomes STKFTNO='12'. A missing STKFISTIP row leads to the same
                        ' continue-or-rollback question as a zero type.
                        KkmCmd.CommandText = "select STKFTNO from STKFISTIP" _
                                                           & " WITH(NOLOCK) WHERE STKFTNO='" & KdvOran & "'"
                        dr0 = KkmCmd.ExecuteReader
                        If dr0.Read = True Then
                            dr0.Close()
                        Else

                            RefBosAlert1 = Msg.Sor("İrsaliye Tipine Ait Belirtilen Ürün Fiş Tipi Tabloda Kayıtlı Değil ." _
                    & vbNewLine & "Bu Durumda Ürün Fiş Kaydı Yapılamaz." _
                    & vbNewLine & "Yinede İrsaliye Kaydına Devam Etmek İstediğinizden Emin misiniz ...",
                    True)

                            If RefBosAlert1 = DialogResult.OK Then
                                noCariKartFlag = False
                            Else
                                dr0.Close()
                                Try
                                    StkTrans.Rollback()
                                Catch ex As Exception
                                End Try
                                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                                Exit Sub
                            End If

                        End If

                    End If

                    dr0.Close()

                Else
                    ' An unknown slip type always stops the save, with no question asked, after
                    ' rolling back the module 6 lock-row delete.
                    dr0.Close()
                    Msg.Mesaj("İrsaliye Fiş Tipi Bulunamadı ...", True)
                    Try
                        StkTrans.Rollback()
                    Catch ex As Exception
                    End Try
                    If Baglan.State = ConnectionState.Open Then Baglan.Close()
                    Exit Sub
                End If

                ' The module 1 lock rows are deleted when every stock check passed (noCariKartFlag
                ' still True) or the slip already has a stock slip (RefNoN not 0). For example, a
                ' new slip with one accepted unknown card skips this step, while a stored slip
                ' with RefNoN 57 always runs it.
                If noCariKartFlag = True Or RefNoN <> 0 Then

                    KkmCmd.CommandText = "SELECT * FROM LOCKTABLE WHERE LOCKMODUL=1"
                    KkmCmd.ExecuteNonQuery()

                    KkmCmd.CommandText = "DELETE FROM LOCKTABLE WHERE LOCKMODUL=1"
                    KkmCmd.ExecuteNonQuery()

                End If

                ' Ensures the reader from the type lookups is closed on every branch, so the
                ' ManageIrsaliye calls can use KkmCmd.
                dr0.Close()

                Dim sirano As Integer = 1
                Dim listirsfis = New List(Of IRSFIS)()
                Dim listirshar = New List(Of IRSHAR)()
                Dim listirsfisToplam = New List(Of IRSFISTOPLAM)()

                ' Second pass: it converts the rows that survived the checks. Rows with a blank
                ' code are skipped here, just as they were left out of IRSHAR_KALEMSAYISI.
                For i = 0 To GridViewIrsaliyeKalem.DataRowCount - 1

                    If GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKKOD").ToString().Trim.Length = 0 Then
                        Continue For
                    End If

                    Dim TmpIRSHARDOVKOD As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVKOD").ToString().Trim
                    Dim TmpIRSHARAMBALAJ As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARAMBALAJ").ToString().Trim
                    Dim TmpIRSHARAMBALAJMIK As String = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARAMBALAJMIK").ToString().Trim = "",
                                                                          0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARAMBALAJMIK").ToString().Trim))
                    Dim TmpIRSHARDOVTUR As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVTUR").ToString().Trim
                    Dim TmpIRSHARBARKOD As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARBARKOD").ToString().Trim
                    Dim TmpIRSHAROZDESKOD As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROZDESKOD").ToString().Trim
                    Dim TmpIRSHARBENZERKOD As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARBENZERKOD").ToString().Trim
                    Dim TmpIRSHARFIYTIP = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARFIYTIP").ToString().Trim
                    Dim TmpIRSHARSTKKOD As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKKOD").ToString().Trim
                    Dim TmpIRSHARSTKCINS As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKCINS").ToString().Trim
                    Dim TmpIRSHARSTKBRM As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSTKBRM").ToString().Trim
                    ' Depot, cost centre and sales code fall back to the header boxes
                    ' txtIrsFisAnaDepo, txtIrsFisMasMer and txtIrsFisSatKod when the row cell is
                    ' empty. As in the first pass, a cell of only spaces is kept as it is.
                    Dim TmpIRSHARDEPOKOD As String = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDEPOKOD").ToString() = "",
                                                                      txtIrsFisAnaDepo.Text.Trim, GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDEPOKOD").ToString())
                    Dim TmpIRSHARMASMER As String = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMASMER").ToString() = "",
                                                                      txtIrsFisMasMer.Text.Trim, GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMASMER").ToString())
                    Dim TmpIRSHARSATKOD As String = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSATKOD").ToString() = "",
                                                                     txtIrsFisSatKod.Text.Trim, GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSATKOD").ToString())
                    Dim TmpIRSHARKODTIP As String = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKODTIP").ToString().Trim
                    If TmpIRSHARKODTIP Is Nothing Then
                        TmpIRSHARKODTIP = ""

                    End If
                    ' Each numeric column follows one rule: a blank cell gives 0, otherwise CDec
                    ' under the current culture. A value CDec cannot read throws inside the
                    ' transaction and rolls back the whole save.
                    Dim TmpIRSHARMIKTAR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR").ToString().Trim = "",
                                                                          0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR").ToString().Trim))
                    Dim TmpIRSHARMIKTAR2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR2").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR2").ToString().Trim))
                    Dim TmpIRSHARMIKTAR3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR3").ToString().Trim = "",
                                                                          0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR3").ToString().Trim))
                    Dim TmpIRSHARMIKTAR4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR4").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR4").ToString().Trim))
                    Dim TmpIRSHARMIKTAR5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR5").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMIKTAR5").ToString().Trim))
                    Dim TmpIRSHARFIYAT As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARFIYAT").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARFIYAT").ToString().Trim))
                    Dim TmpIRSHARDOVFIYAT As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVFIYAT").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVFIYAT").ToString().Trim))
                    Dim TmpIRSHARDOVKUR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVKUR").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVKUR").ToString().Trim))
                    Dim TmpIRSHARTUTAR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTUTAR").ToString().Trim))
                    Dim TmpIRSHARDOVTUTAR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVTUTAR").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDOVTUTAR").ToString().Trim))
                    Dim TmpIRSHARKDVYUZ As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVYUZ").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVYUZ").ToString().Trim))
                    Dim TmpIRSHAROTVORAN As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVORAN").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVORAN").ToString().Trim))
                    Dim TmpIRSHAROTVFIYAT As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVFIYAT").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVFIYAT").ToString().Trim))

                    Dim TmpIRSHARTOPOTV As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTOPOTV").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTOPOTV").ToString().Trim))

                    Dim TmpIRSHARISKYUZ1 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ1").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ1").ToString().Trim))
                    Dim TmpIRSHARISKYUZ2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ2").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ2").ToString().Trim))
                    Dim TmpIRSHARISKYUZ3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ3").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ3").ToString().Trim))

                    Dim TmpIRSHARISKYUZ4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ4").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ4").ToString().Trim))
                    Dim TmpIRSHARISKYUZ5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ5").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYUZ5").ToString().Trim))
                    Dim TmpIRSHARISKYTUT1 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT1").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT1").ToString().Trim))
                    Dim TmpIRSHARISKYTUT2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT2").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT2").ToString().Trim))
                    Dim TmpIRSHARISKYTUT3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT3").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT3").ToString().Trim))

                    Dim TmpIRSHARISKYTUT4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT4").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT4").ToString().Trim))
                    Dim TmpIRSHARISKYTUT5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT5").ToString().Trim = "",
                                                                          0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKYTUT5").ToString().Trim))
                    Dim TmpIRSHARISKGTUT1 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT1").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT1").ToString().Trim))
                    Dim TmpIRSHARISKGTUT2 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT2").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT2").ToString().Trim))
                    Dim TmpIRSHARISKGTUT3 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT3").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT3").ToString().Trim))

                    Dim TmpIRSHARISKGTUT4 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT4").ToString().Trim = "",
                                                                          0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT4").ToString().Trim))


                    Dim TmpIRSHARISKGTUT5 As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT5").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARISKGTUT5").ToString().Trim))

                    Dim TmpIRSHARDIGERIND As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDIGERIND").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARDIGERIND").ToString().Trim))
                    Dim TmpIRSHARTOPLAMIND As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTOPLAMIND").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARTOPLAMIND").ToString().Trim))
                    Dim TmpIRSHARKDVMATRAH As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVMATRAH").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVMATRAH").ToString().Trim))
                    Dim TmpIRSHARKDVTUTAR As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVTUTAR").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARKDVTUTAR").ToString().Trim))
                    Dim TmpIRSHARMALIYET As Decimal = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMALIYET").ToString().Trim = "",
                                                                         0, CDec(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMALIYET").ToString().Trim))
                    ' The integer columns use CInt, which rounds halves to the even number: "2.5"
                    ' gives 2 and "3.5" gives 4. Fractional values in these cells are therefore
                    ' stored rounded.
                    Dim TmpIRSHARRB1 As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB1").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB1").ToString().Trim))
                    Dim TmpIRSHARRB2 As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB2").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB2").ToString().Trim))

                    Dim TmpIRSHARRB3 As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB3").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB3").ToString().Trim))
                    Dim TmpIRSHARRB4 As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB4").ToString().Trim = "",
                                                                          0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB4").ToString().Trim))
                    Dim TmpIRSHARRB5 As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB5").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARRB5").ToString().Trim))
                    Dim TmpIRSHAREBTEN As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTEN").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTEN").ToString().Trim))
                    Dim tmpIRSHAREBTBOY As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTBOY").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTBOY").ToString().Trim))
                    Dim TmpIRSHAREBTYUK As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTYUK").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTYUK").ToString().Trim))
                    Dim TmpIRSHAREBTHCM As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTHCM").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTHCM").ToString().Trim))
                    Dim TmpIRSHAREBTAGR As Integer = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTAGR").ToString().Trim = "",
                                                                         0, CInt(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAREBTAGR").ToString().Trim))

                    ' An empty date box gives 01.01.1900. Otherwise the date is formatted as
                    ' yyyy.MM.dd and converted back to a Date, so any time of day is dropped. The
                    ' same date goes on every line.
                    Dim tmptarih As Date = If(txtIrsFisTar.Text.Trim.Length = 0,
                                        CDate("01.01.1900"), CDate(txtIrsFisTar.EditValue).ToString("yyyy.MM.dd"))

                    Dim irshar = New IRSHAR()
                    irshar.IRSHARTOPOTV = TmpIRSHARTOPOTV
                    irshar.IRSHAROTVFIYAT = TmpIRSHAROTVFIYAT
                    irshar.IRSHAROTVORAN = TmpIRSHAROTVORAN
                    irshar.IRSHARMALIYET = TmpIRSHARMALIYET
                    ' The header total of txtIrsFisGenMasTop is copied onto every line, not split
                    ' between them.
                    irshar.IRSHARTOPLAMMAS = CDec(txtIrsFisGenMasTop.EditValue)
                    irshar.IRSHARODEMEKOD = txIrsFisOdemeKod.Text.Trim
                    irshar.IRSHARMUHKOD = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMUHKOD").ToString().Trim
                    irshar.IRSHARSATKOD = TmpIRSHARSATKOD
                    irshar.IRSHARRB4 = TmpIRSHARRB4
                    irshar.IRSHARRB3 = TmpIRSHARRB3
                    irshar.IRSHARRB2 = TmpIRSHARRB2
                    irshar.IRSHARRB1 = TmpIRSHARRB1
                    irshar.IRSHARSERINO2 = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSERINO2").ToString().Trim
                    irshar.IRSHARSERINO1 = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARSERINO1").ToString().Trim
                    irshar.IRSHARMASMER = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMASMER").ToString().Trim = "",
                                                              txtIrsFisMasMer.Text.Trim, GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARMASMER").ToString().Trim)
                    irshar.IRSHARPARTINO = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARPARTINO").ToString().Trim
                    irshar.IRSHARACIKLAMA3 = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARACIKLAMA3").ToString().Trim
                    irshar.IRSHARACIKLAMA2 = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARACIKLAMA2").ToString().Trim
                    irshar.IRSHARRB5 = TmpIRSHARRB5
                    irshar.IRSHARMUHYANIND = 0
                    irshar.IRSHARMUHYANMAS = 0
                    irshar.IRSHARDOVFIYAT = TmpIRSHARDOVFIYAT
                    irshar.IRSHAROTVVERKOD = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROTVVERKOD").ToString()
                    ' A Nothing e-invoice flag is stored as 0; any other editor value is passed on
                    ' as it is, and the header at IRSFISEFATFLAG takes the raw value.
                    irshar.IRSHAREFATFLAG = If(txtIrsFisEFatFlag.EditValue Is Nothing, 0, txtIrsFisEFatFlag.EditValue)
                    irshar.IRSHARDOVKUR = TmpIRSHARDOVKUR
                    irshar.IRSHAREBTAGR = TmpIRSHAREBTAGR
                    irshar.IRSHAREBTHCM = TmpIRSHAREBTHCM
                    irshar.IRSHAREBTYUK = TmpIRSHAREBTYUK
                    irshar.IRSHAREBTBOY = tmpIRSHAREBTBOY
                    irshar.IRSHAREBTEN = TmpIRSHAREBTEN
                    irshar.IRSHARACIKLAMA1 = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARACIKLAMA1").ToString().Trim
                    ' The line due date comes from the row cell first, then from the header due
                    ' date, and finally 01.01.1900 when both are empty. Either date is cut to day
                    ' precision through the yyyy.MM.dd text.
                    irshar.IRSHARVADETAR = If(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARVADETAR").ToString().Trim = "",
                                                           If(txtIrsFisVadeTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisVadeTar.EditValue).ToString("yyyy.MM.dd")),
                                              CDate(GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARVADETAR").ToString().Trim).ToString("yyyy.MM.dd"))
                    ' The line total is KDV amount plus KDV base. For example, a base of 100 with
                    ' KDV of 18 gives 118; the amount and discount columns are not used here.
                    irshar.IRSHARTOPLAMTUT = TmpIRSHARKDVTUTAR + TmpIRSHARKDVMATRAH
                    irshar.IRSHARKDVTUTAR = TmpIRSHARKDVTUTAR
                    irshar.IRSHARMIKTAR5 = TmpIRSHARMIKTAR5
                    irshar.IRSHARMIKTAR4 = TmpIRSHARMIKTAR4
                    irshar.IRSHARMIKTAR3 = TmpIRSHARMIKTAR3
                    irshar.IRSHARMIKTAR2 = TmpIRSHARMIKTAR2
                    irshar.IRSHARMIKTAR = TmpIRSHARMIKTAR
                    irshar.IRSHARBENZERKOD = TmpIRSHARBENZERKOD
                    irshar.IRSHAROZDESKOD = TmpIRSHAROZDESKOD
                    irshar.IRSHARBARKOD = TmpIRSHARBARKOD
                    irshar.IRSHARDEPOKOD = TmpIRSHARDEPOKOD
                    irshar.IRSHARSTKBRM = TmpIRSHARSTKBRM
                    irshar.IRSHARSTKCINS = TmpIRSHARSTKCINS
                    irshar.IRSHARSTKKOD = TmpIRSHARSTKKOD
                    irshar.IRSHARKODTIP = TmpIRSHARKODTIP
                    ' These values do not come from the row: the running line number, the header
                    ' cari, return flag, source, in/out flag and slip type, RefNo, and the slip
                    ' date. IRSHARIPTALFLAG is always 0 and IRSHARKAYONC always 1.
                    irshar.IRSHARSIRANO = sirano
                    irshar.IRSHARCARKOD = txtIrsFisCarKod.Text.Trim
                    irshar.IRSHARIADE = txtIrsFisIadeFlag.Text.Trim
                    irshar.IRSHARKAYNAK = txtIrsFisKaynak.EditValue
                    irshar.IRSHARIPTALFLAG = 0
                    irshar.IRSHARKAYONC = 1
                    irshar.IRSHARGCFLAG = txtIrsFisGcFlag.Text.Trim
                    irshar.IRSHARTIPI = txtIrsFisTipi.Text.Trim
                    irshar.IRSHARREFNO = RefNo
                    irshar.IRSHARTAR = tmptarih
                    irshar.IRSHARFIYTIP = TmpIRSHARFIYTIP
                    ' A blank discount type becomes 0, otherwise the editor value as text. The
                    ' header below uses SelectedItem and SelectedIndex -1 instead, so the two can
                    ' come from different properties of the same box.
                    irshar.IRSHARDISTIP = If(txtIrsFisDisTip.Text.Trim = "", 0, txtIrsFisDisTip.EditValue.ToString())
                    irshar.IRSHARFIYAT = TmpIRSHARFIYAT
                    irshar.IRSHARDOVKOD = TmpIRSHARDOVKOD
                    ' The four net and ÖTV fields all get amount minus total discount. For
                    ' example, an amount of 250 with a discount of 25 puts 225 into each of them.
                    irshar.IRSHARNETTUTAR = TmpIRSHARTUTAR - TmpIRSHARTOPLAMIND
                    irshar.IRSHARNETFIYAT = TmpIRSHARTUTAR - TmpIRSHARTOPLAMIND
                    irshar.IRSHAROTVMATRAH = TmpIRSHARTUTAR - TmpIRSHARTOPLAMIND
                    irshar.IRSHAROTVTUTAR = TmpIRSHARTUTAR - TmpIRSHARTOPLAMIND
                    irshar.IRSHARKDVMATRAH = TmpIRSHARKDVMATRAH
                    irshar.IRSHARTOPLAMIND = TmpIRSHARTOPLAMIND
                    irshar.IRSHARDIGERIND = TmpIRSHARDIGERIND
                    irshar.IRSHARISKGTUT5 = TmpIRSHARISKGTUT5
                    irshar.IRSHARISKGTUT4 = TmpIRSHARISKGTUT4
                    irshar.IRSHARISKGTUT3 = TmpIRSHARISKGTUT3
                    irshar.IRSHARISKGTUT2 = TmpIRSHARISKGTUT2
                    irshar.IRSHARISKGTUT1 = TmpIRSHARISKGTUT1
                    irshar.IRSHARISKYTUT5 = TmpIRSHARISKYTUT5
                    irshar.IRSHARISKYTUT4 = TmpIRSHARISKYTUT4
                    irshar.IRSHARISKYTUT3 = TmpIRSHARISKYTUT3
                    irshar.IRSHARISKYTUT2 = TmpIRSHARISKYTUT2
                    irshar.IRSHARISKYTUT1 = TmpIRSHARISKYTUT1
                    irshar.IRSHARISKYUZ5 = TmpIRSHARISKYUZ5
                    irshar.IRSHARISKYUZ4 = TmpIRSHARISKYUZ4
                    irshar.IRSHARISKYUZ3 = TmpIRSHARISKYUZ3
                    irshar.IRSHARISKYUZ2 = TmpIRSHARISKYUZ2
                    irshar.IRSHARISKYUZ1 = TmpIRSHARISKYUZ1
                    irshar.IRSHARKDVYUZ = TmpIRSHARKDVYUZ
                    irshar.IRSHARACIKLAMA = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHARACIKLAMA").ToString().Trim
                    irshar.IRSHAROZKOD = GridViewIrsaliyeKalem.GetRowCellValue(i, "IRSHAROZKOD").ToString().Trim
                    irshar.IRSHARDOVTUTAR = TmpIRSHARDOVTUTAR
                    irshar.IRSHARDOVTUR = TmpIRSHARDOVTUR
                    irshar.IRSHARTUTAR = TmpIRSHARTUTAR.ToString
                    irshar.IRSHARDISKOD = txtIrsFisDisKod.Text.Trim
                    irshar.IRSHARAMBALAJ = TmpIRSHARAMBALAJ
                    irshar.IRSHARAMBALAJMIK = TmpIRSHARAMBALAJMIK

                    ' Only rows that reach this point are added, in grid order, with sirano
                    ' matching their position in listirshar.
                    listirshar.Add(irshar)
                    sirano += 1

                Next

                ' The header is built after the lines, and its totals are read from the form's
                ' summary editors rather than summed from listirshar. If those editors are out of
                ' step with the grid, the stored header and line totals differ.
                Dim irsfis = New IRSFIS()
                irsfis.IRSFISGENINDTOP = CDec(txtIskontoTutar.EditValue)
                irsfis.IRSFISSATINDTOP = DecimalFormat(txtIrsFisSatIndTop.EditValue)
                irsfis.IRSFISKALINDTTOP = DecimalFormat(txtIrsFisKalIndTTop.EditValue)
                irsfis.IRSFISKALINDYTOP = DecimalFormat(txtIrsFisKalIndYTop.EditValue)
                irsfis.IRSFISMALTOP = DecimalFormat(txtIrsFisMalTop.EditValue)
                irsfis.IRSFISKDVORANI = If(txtIrsFisKdvOrani.Text.Trim = "", 0, CDec(txtIrsFisKdvOrani.EditValue))
                irsfis.IRSFISONAYNOT = txtIrsFisOnayNot.Text.Trim
                irsfis.IRSFISONAYTAR = If(txtIrsFisOnayTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisOnayTar.EditValue))
                irsfis.IRSFISONAYKOD = txtIrsFisOnayKod.Text.Trim
                irsfis.IRSFISKONTNOT = txtIrsFisKontNot.Text.Trim
                irsfis.IRSFISKONTTAR = If(txtIrsFisKontTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisKontTar.EditValue))
                irsfis.IRSFISKONTKOD = txtIrsFisKontKod.Text.Trim
                irsfis.IRSFISHAZNOT = txtIrsFisHazNot.Text.Trim
                irsfis.IRSFISHAZTAR = If(txtIrsFisHazTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisHazTar.EditValue))
                irsfis.IRSFISHAZKOD = txtIrsFisHazKod.Text.Trim
                irsfis.IRSFISKDVALTIINDTOP = DecimalFormat(txtIrsFisKdvAltiIndTop.EditValue)
                irsfis.IRSFISKDVALTIEKTOP = DecimalFormat(txtIrsFisKdvAltiEkTop.EditValue)
                irsfis.IRSFISGENTOPLAM = DecimalFormat(txtIrsFisGenToplam.EditValue)
                irsfis.IRSFISTEVTUTAR = DecimalFormat(txtIrsFisTevTutar.EditValue)
                irsfis.IRSFISEKVERGITOP = DecimalFormat(txtIrsFisEkVergiTop.EditValue)
                irsfis.IRSFISEKVERGIILVTOP = DecimalFormat(txtIrsFisEkVergiIlvTop.EditValue)

                irsfis.IRSFISEKVERGIINDTOP = DecimalFormat(txtIrsFisEkVergiIndTop.EditValue)
                irsfis.IRSFISEFATFLAG = txtIrsFisEFatFlag.EditValue
                ' Checked boxes are stored as 1 and unchecked as 0. The invoiced flag here is
                ' always 0, because an invoiced slip was stopped at the start.
                irsfis.IRSFISTRNTIPI = If(txtIrsFisTrnTipi.Checked = True, 1, 0)
                ' A blank transfer reference gives 0. Otherwise the value goes through CDec and
                ' then CInt, so 12.5 is stored as 12 under half-to-even rounding.
                irsfis.IRSFISTRNREFNO = CInt(If(txtIrsFisTrnRefNo.Text.Trim.Length = 0, 0, CDec(txtIrsFisTrnRefNo.EditValue)))
                irsfis.IRSFISTRNTAR = If(txtIrsFisTrnTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisTrnTar.EditValue))
                irsfis.IRSFISTCKIMLIKNO = txtIrsFisTcKimlikNo.Text.Trim
                irsfis.IRSFISTOPOTV = DecimalFormat(txtIrsFisTopOtv.EditValue)
                irsfis.IRSFISOTVKDVBLOKAJ = If(txtIrsFisOtvKdvBlokaj.Checked = True, 1, 0)
                irsfis.IRSFISOTVFLAG = If(txtIrsFisOtvFlag.Checked = True, 1, 0)
                irsfis.IRSFISISYKOD = txtIrsFisIsyKod.Text.Trim
                irsfis.IRSFISSEVNO = txtIrsFisSevNo.Text.Trim
                irsfis.IRSFISTEVORAN = DecimalFormat(txtIrsFisTevOran.EditValue)
                irsfis.IRSFISTEVNO = txtIrsFisTevNo.Text.Trim
                irsfis.IRSFISGENDOVTOP = DecimalFormat(txtIrsFisGenDovTop.EditValue)
                irsfis.IRSFISDOVKUR = DecimalFormat(txtIrsFisDovKur.EditValue)
                irsfis.IRSFISDOVTUR = txtIrsFisDovTur.Text.Trim
                irsfis.IRSFISDOVKOD = txtIrsFisDovKod.Text.Trim
                irsfis.IRSFISDOVTAR = If(txtIrsFisDovTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisDovTar.EditValue))
                irsfis.IRSFISACIKLAMA3 = txtNot.Text.Trim
                ' ACIKLAMA2 holds the selected delivery method value as an integer, 0 when nothing
                ' is chosen. ACIKLAMA1 takes the payment method text and ACIKLAMA3 the note box.
                irsfis.IRSFISACIKLAMA2 = If(txtteslimatsekli.EditValue Is Nothing OrElse txtteslimatsekli.EditValue.ToString.Trim = "", 0, CInt(txtteslimatsekli.EditValue))
                irsfis.IRSFISACIKLAMA1 = txtodemesekli.Text.ToString.Trim
                irsfis.IRSFISPARTIKOD = txtIrsFisPartiKod.Text.Trim
                irsfis.IRSFISANADEPO = txtIrsFisAnaDepo.Text.Trim
                irsfis.IRSFISTEVKIFATFLAG = If(txtIrsFisTevfikatFlag.Checked = True, 1, 0)
                irsfis.IRSFISKDVDAHILFLAG = If(txtIrsFisKdvDahilFlag.Checked = True, 1, 0)
                irsfis.IRSFISIADEFLAG = txtIrsFisIadeFlag.Text.Trim
                ' These header fields are fixed on every save: depot flag 0, special slip 0,
                ' cancel flag 0 and KAYONC 1.
                irsfis.IRSFISDEPOFLAG = 0
                irsfis.IRSFISOZELFIS = 0
                irsfis.IRSFISBASFLAG = If(txtIrsFisBasFlag.Checked = True, 1, 0)
                irsfis.IRSFISKAPFLAG = If(txtIrsFisKapFlag.Checked = True, 1, 0)
                irsfis.IRSFISFATFLAG = If(txtIrsFisFatFlag.Checked = True, 1, 0)
                irsfis.IRSFISFATKONT = If(txtIrsFisFatKont.Checked = True, 1, 0)
                irsfis.IRSFISFATTAR = If(txtIrsFisFatTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisFatTar.EditValue))
                irsfis.IRSFISFATREFNO = If(txtIrsFisFatRefNo.Text.Trim = "", 0, CInt(txtIrsFisFatRefNo.Text.Trim))
                ' For a new slip RefNoN is 0. For a stored slip it carries the existing stock slip
                ' reference read at the start.
                irsfis.IRSFISSTKREFNO = RefNoN
                irsfis.IRSFISKAYNAK = txtIrsFisKaynak.EditValue
                irsfis.IRSFISIPTALFLAG = 0
                irsfis.IRSFISKAYONC = 1
                irsfis.IRSFISGCFLAG = txtIrsFisGcFlag.Text.Trim
                irsfis.IRSFISTIPI = txtIrsFisTipi.Text.Trim
                irsfis.IRSFISREFNO = RefNo
                irsfis.IRSFISTAR = If(txtIrsFisTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisTar.EditValue))
                irsfis.IRSFISODEMEKOD = txIrsFisOdemeKod.Text.Trim
                irsfis.IRSFISDISTIP = If(txtIrsFisDisTip.SelectedIndex = -1, 0, txtIrsFisDisTip.SelectedItem.ToString().Trim())
                irsfis.IRSFISSATKOD = txtIrsFisSatKod.Text.Trim
                irsfis.IRSFISCARKOD = txtIrsFisCarKod.Text.Trim
                irsfis.IRSFISOZKOD1 = txtIrsFisOzKod1.Text.Trim
                irsfis.IRSFISOZKOD2 = txtIrsFisOzKod2.Text.Trim
                irsfis.IRSFISOZKOD3 = txtIrsFisOzKod3.Text.Trim
                irsfis.IRSFISEVRAKNO3 = txtIrsFisEvrakNo3.Text.Trim
                irsfis.IRSFISEVRAKNO2 = txtIrsFisEvrakNo2.Text.Trim
                irsfis.IRSFISEVRAKNO1 = txtIrsFisEvrakNo.Text.Trim
                irsfis.IRSFISFATURANO = txtIrsFisFatNo.Text.Trim
                irsfis.IRSFISFATURATAR = If(txtIrsFisFatTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisFatTar.EditValue))
                irsfis.IRSFISKDVVADETAR = If(txtIrsFisKdvVadeTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisKdvVadeTar.EditValue))
                irsfis.IRSFISVADETAR = If(txtIrsFisVadeTar.Text.Trim = "", CDate("01.01.1900"), CDate(txtIrsFisVadeTar.EditValue))
                irsfis.IRSFISSAAT = If(txtIrsFisSaat.Text.Trim = "", "", CDate(txtIrsFisSaat.EditValue).ToString("HH:mm"))
                irsfis.IRSFISVERHESNO = txtIrsFisVerHesaNo.Text.Trim
                irsfis.IRSFISVERDAIRE = txtIrsFisVerDaire.Text.Trim
                irsfis.IRSFISILCE = txtSevkIlce.Text.Trim
                irsfis.IRSFISIL = txtSevkIl.Text.Trim
                irsfis.IRSFISULKE = txtSevkUlke.Text.Trim
                irsfis.IRSFISPOSTAKOD = txtSevkPostaKodu.Text.Trim
                irsfis.IRSFISADRES3 = txtSevkAdres3.Text.Trim
                irsfis.IRSFISADRES2 = txtSevkAdres2.Text.Trim
                irsfis.IRSFISADRES1 = txtSevkAdres.Text.Trim
                irsfis.IRSFISADRESNO = txtSevkAdresNo.EditValue
                irsfis.IRSFISCARUNVAN = txtIrsFisCarUnvan.Text.Trim()
                irsfis.IRSFISMASMER = txtIrsFisMasMer.Text.Trim
                irsfis.IRSFISDISKOD = txtIrsFisDisKod.Text.Trim
                irsfis.IRSFISARATOPLAM = DecimalFormat(txtIrsFisAraToplam.EditValue)
                ' The ÖTV-included total adds the ÖTV total to the goods total; for example 10 +
                ' 200 gives 210. Both editors go through CDec, so an empty one throws and rolls
                ' back.
                irsfis.IRSFISTOPOTUT = DecimalFormat(CDec(txtIrsFisTopOtv.EditValue) + CDec(txtIrsFisMalTop.EditValue))
                ' The gross total and the KDV base both come from txtIrsFisKdvMatrahi, so they are
                ' always stored equal.
                irsfis.IRSFISBRUTTOPLAM = DecimalFormat(txtIrsFisKdvMatrahi.EditValue)
                irsfis.IRSFISGENMASTOP = DecimalFormat(txtIrsFisGenMasTop.EditValue)
                irsfis.IRSFISKDVMATRAHI = DecimalFormat(txtIrsFisKdvMatrahi.EditValue)
                irsfis.IRSFISKDVTUTARI = DecimalFormat(txtIrsFisKdvTutari.EditValue)
                irsfis.IRSFISSATMASTOP = DecimalFormat(txtIrsFisSatMasTop.EditValue)
                irsfis.IRSFISADRSEVKTELEFON = txtSevkAdrTelNo.Text.Trim
                irsfis.IRSFISADRSEVKYETKILI = txtSevkYetkili.Text.Trim
                irsfis.IRSFISFATADRNO = txtFatAdresNo.EditValue
                irsfis.IRSFISFATADR1 = txtFatAdr1.Text.Trim
                irsfis.IRSFISFATADR2 = txtFatAdr2.Text.Trim
                irsfis.IRSFISFATADR3 = txtFatAdr3.Text.Trim
                irsfis.IRSFISFATADRIL = txtFatAdrIl.Text.Trim
                irsfis.IRSFISFATADRILCE = txtFatAdrIlce.Text.Trim
                irsfis.IRSFISFATADRPOSTA = txtFatPostaKodu.Text.Trim
                irsfis.IRSFISFATADRTELEFON = txtFatAdrTelNo.Text.Trim
                irsfis.IRSFISFATADRULKE = txtFatAdrUlke.Text.Trim
                irsfis.IRSFISFATADRYETKILI = txtFatAdrYetkili.Text.Trim
                irsfis.IRSFISTASKOD = txtTasiyiciKod.Text.Trim
                irsfis.IRSFISTASUNVAN = txtTasiyiciUnvan.Text.Trim
                irsfis.IRSFISVERKIMTIP = txtVergiKimlikTipi.SelectedIndex
                irsfis.IRSFISVERKIMNO = txtVergiKimlikNo.Text.Trim
                irsfis.IRSFISTESLIMEDEN = txtTeslimEden.Text.Trim
                irsfis.IRSFISSURUCUKODU = txtSurucuKodu.Text.Trim
                irsfis.IRSFISSURUCUADI = txtSurucuAdi.Text.Trim
                irsfis.IRSFISSURUCUSOYADI = txtSurucuSoyadı.Text.Trim
                irsfis.IRSFISSURUCUTCNO = txtSurucuTcNo.Text.Trim
                irsfis.IRSFISARACPLAKA = txtAracPlaka.Text.Trim
                irsfis.IRSFISADRTASKOD = txtAdrTasKod.Text.Trim
                irsfis.IRSFISADRTASYETKILI = txtAdrTasYetkili.Text.Trim
                irsfis.IRSFISADRVERHESNO = txtAdrTasVerHNo.Text.Trim
                irsfis.IRSFISADRTARIH = If(txtAdrTasTarih.Text.Trim = "", CDate("01.01.1900"), CDate(txtAdrTasTarih.EditValue))
                irsfis.IRSFISADRTAKIPNO = txtAdrTasTakipNo.Text.Trim
                irsfis.IRSFISEPOSTA = txtEposta.Text.Trim
                irsfis.IRSFISGONDERIMSEKLI = txtGonderimSekli.EditValue
                ' The header carries its lines. No totals rows are added in this method, so
                ' IRSTOPLAM is sent as an empty list.
                irsfis.IRSHAREKET = listirshar
                irsfis.IRSTOPLAM = listirsfisToplam
                listirsfis.Add(irsfis)



                ' The list always holds exactly one slip, so the code reads only Item(0) of the
                ' result. It uses RefNo, EvrakNo1 and StkRefNo from it after the commit.
                Dim result = manageirsaliye.CreateIrsaliye(Islemler.SirketName, listirsfis)
                ' The user-detail record for the new or edited slip is written with the returned
                ' RefNo, on KkmCmd and before the commit, so it is committed or rolled back
                ' together with the slip.
                UserDetayTan1.Kaydet(result.Item(0).RefNo, Moduller.Irsaliye, "", 1, KkmCmd)

                ' Once committed, the returned document number, reference and stock reference are
                ' put back into the form. A second press then sees a non-empty reference, checks
                ' the edit permission and passes that RefNo instead of 0.
                StkTrans.Commit()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                txtIrsFisEvrakNo.Text = result.Item(0).EvrakNo1
                txtIrsFisRefNo.Text = result.Item(0).RefNo
                txtIrsFisStkRefNo.Text = result.Item(0).StkRefNo
                Msg.Mesaj(Msg.Saved, False)
                bekle = False

                ' Only the Kaydet-Yeni button opens a fresh slip of the same type after saving.
                ' The plain save button leaves the saved slip on screen.
                If e.Item.Name = btnKaydetYeni.Name Then
                    yeni_irsaliye(txtIrsFisTipi.Text)
                End If


                ' When Gib is set, DialogResult becomes OK, which closes the form if it was shown
                ' modally.
                If Gib Then
                    DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            Catch ex As Exception
                ' The rollback is wrapped on its own so that a rollback failure cannot hide the
                ' original error. If the error came after the commit, for example in
                ' yeni_irsaliye, the rollback fails silently and the data stays saved while the
                ' error is still shown.
                Try
                    StkTrans.Rollback()
                Catch ex2 As Exception
                End Try
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try


        Catch ex As Exception
            ' Catches failures before the transaction exists, such as conversion errors during
            ' validation. No rollback is needed here, only closing the connection and showing the
            ' error.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

End Class
