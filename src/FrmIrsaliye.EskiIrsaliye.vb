' Loads one stored record, chosen by its reference number, into this form for viewing. After a
' permission check, the header row from IRSFIS fills the header editors. The detail user control
' and the address numbers are then reloaded, and the line rows are bound to GridControl1, each
' with two packaging values drawn from TIRSHARTOPLAM. Next, every IRSFISTOPLAM row is routed by
' its IFTKONU code into an address, carrier, discount or driver editor. Once the shared connection
' Baglan is opened, each path leaves it closed: the success branch, the not-found branch and the
' Catch. The method ends by appending blank grid rows, handing the grid to SaveRestore and
' recomputing totals.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data
Imports ObredexCommon.Obredex.Data.Eta
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Editors

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Eski İrsaliye Getir "


    ''' <summary>
    ''' Fills the form from the record whose IRSFISREFNO equals fisrefno, which is embedded as a
    ''' quoted literal in each query. When no header row matches, a message is shown instead, but
    ''' the layout and totals steps at the end still run.
    ''' </summary>
    Sub eski_irsaliye(fisrefno As Integer)
        Try
            ' Returns before the connection is touched if the permission check fails, so the form
            ' stays as it was.
            If Yetki.Irsaliye(Obredex.Yetki.Irsaliye.UretilmisEFaturayıGoster, True) = False Then Exit Sub
            ' Closing first lets Open succeed even if an earlier caller left Baglan open, since
            ' opening an already open SqlConnection throws.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' Only the header table is qualified with the company database name. The later IRSHAR
            ' and IRSFISTOPLAM queries are unqualified and resolve against whatever database the
            ' connection is currently using.
            cmd.CommandText = "SELECT top 1 * FROM " & Islemler.SirketName & "..IRSFIS WITH(NOLOCK) WHERE IRSFISREFNO='" & fisrefno & "'"
            Dim oku As SqlDataReader = cmd.ExecuteReader
            ' A missing record goes to the Else branch, which leaves every editor untouched.
            If oku.Read = True Then

                txtodemesekli.Text = oku.Item("IRSFISACIKLAMA1").ToString.Trim
                txtteslimatsekli.EditValue = oku.Item("IRSFISACIKLAMA2").ToString.Trim
                txtNot.Text = oku.Item("IRSFISACIKLAMA3").ToString.Trim
                txtSevkAdres.Text = oku.Item("IRSFISADRES1").ToString.Trim
                txtSevkAdres2.Text = oku.Item("IRSFISADRES2").ToString.Trim
                txtSevkAdres3.Text = oku.Item("IRSFISADRES3").ToString.Trim
                txtIrsFisAnaDepo.Text = oku.Item("IRSFISANADEPO").ToString.Trim
                txtIrsFisCarKod.Text = oku.Item("IRSFISCARKOD").ToString.Trim
                txtIrsFisCarUnvan.Text = oku.Item("IRSFISCARUNVAN").ToString.Trim
                txtIrsFisDisKod.Text = oku.Item("IRSFISDISKOD").ToString.Trim
                txtIrsFisDisTip.Text = oku.Item("IRSFISDISTIP").ToString.Trim
                txtIrsFisDovKod.Text = oku.Item("IRSFISDOVKOD").ToString.Trim
                ' A NULL rate makes CDec throw, which jumps to the Catch and leaves the form only
                ' partly filled.
                txtIrsFisDovKur.EditValue = CDec(oku.Item("IRSFISDOVKUR"))
                ' A stored date in year 1900 is treated as no date, so the editor gets an empty
                ' string; any other year gets the parsed date. The same rule is repeated for the
                ' other optional dates below.
                txtIrsFisDovTar.EditValue = If(CDate(oku.Item("IRSFISDOVTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISDOVTAR").ToString.Trim))
                txtIrsFisDovTur.Text = oku.Item("IRSFISDOVTUR").ToString.Trim
                txtIrsFisEvrakNo.Text = oku.Item("IRSFISEVRAKNO1").ToString.Trim
                txtIrsFisEvrakNo2.Text = oku.Item("IRSFISEVRAKNO2").ToString.Trim
                txtIrsFisEvrakNo3.Text = oku.Item("IRSFISEVRAKNO3").ToString.Trim
                ' CBool on the text accepts "True"/"False" and numeric strings such as "0" or "1".
                ' An empty string, which is what a NULL gives after ToString, throws.
                txtIrsFisFatFlag.Checked = CBool(oku.Item("IRSFISFATFLAG").ToString.Trim)
                txtIrsFisFatKont.Checked = CBool(oku.Item("IRSFISFATKONT").ToString.Trim)
                txtIrsFisFatRefNo.Text = oku.Item("IRSFISFATREFNO").ToString.Trim
                txtIrsFisFatTar.EditValue = If(CDate(oku.Item("IRSFISFATTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISFATTAR").ToString.Trim))
                txtIrsFisFatNo.Text = oku.Item("IRSFISFATURANO").ToString.Trim
                txtIrsFisGcFlag.Text = oku.Item("IRSFISGCFLAG").ToString.Trim
                txtIrsFisGenDovTop.Text = CDec(oku.Item("IRSFISGENDOVTOP"))
                txtIrsFisHazKod.Text = oku.Item("IRSFISHAZKOD").ToString.Trim
                txtIrsFisHazNot.Text = oku.Item("IRSFISHAZNOT").ToString.Trim
                txtIrsFisHazTar.Text = If(CDate(oku.Item("IRSFISHAZTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISHAZTAR").ToString.Trim))
                txtIrsFisIadeFlag.Text = oku.Item("IRSFISIADEFLAG").ToString.Trim
                txtSevkIl.Text = oku.Item("IRSFISIL").ToString.Trim
                txtSevkIlce.Text = oku.Item("IRSFISILCE").ToString.Trim
                txtFatFisIptalFlag.Checked = CBool(oku.Item("IRSFISIPTALFLAG").ToString.Trim)
                txtIrsFisIsyKod.Text = oku.Item("IRSFISISYKOD").ToString.Trim
                txtIrsFisKapFlag.Checked = CBool(oku.Item("IRSFISKAPFLAG").ToString.Trim)
                txtIrsFisKaynak.EditValue = oku.Item("IRSFISKAYNAK").ToString.Trim

                txtIrsFisKdvDahilFlag.Checked = CBool(oku.Item("IRSFISKDVDAHILFLAG").ToString.Trim)
                txtIrsFisKdvOrani.Text = oku.Item("IRSFISKDVORANI").ToString.Trim
                txtIrsFisKdvVadeTar.EditValue = If(CDate(oku.Item("IRSFISKDVVADETAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISKDVVADETAR").ToString.Trim))
                txtIrsFisKontKod.Text = oku.Item("IRSFISKONTKOD").ToString.Trim
                txtIrsFisKontNot.Text = oku.Item("IRSFISKONTNOT").ToString.Trim
                txtIrsFisKontTar.Text = If(CDate(oku.Item("IRSFISKONTTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISKONTTAR").ToString.Trim))
                txtIrsFisMasMer.Text = oku.Item("IRSFISMASMER").ToString.Trim
                txIrsFisOdemeKod.Text = oku.Item("IRSFISODEMEKOD").ToString.Trim
                txtIrsFisOnayKod.Text = oku.Item("IRSFISONAYKOD").ToString.Trim
                txtIrsFisOnayNot.Text = oku.Item("IRSFISONAYNOT").ToString.Trim
                txtIrsFisOnayTar.EditValue = If(CDate(oku.Item("IRSFISONAYTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISONAYTAR").ToString.Trim))
                txtIrsFisOtvFlag.Checked = CBool(oku.Item("IRSFISOTVFLAG").ToString.Trim)
                txtIrsFisOtvKdvBlokaj.Checked = CBool(oku.Item("IRSFISOTVKDVBLOKAJ").ToString.Trim)
                txtIrsFisOzKod1.Text = oku.Item("IRSFISOZKOD1").ToString.Trim
                txtIrsFisOzKod2.Text = oku.Item("IRSFISOZKOD2").ToString.Trim
                txtIrsFisOzKod3.Text = oku.Item("IRSFISOZKOD3").ToString.Trim
                txtIrsFisPartiKod.Text = oku.Item("IRSFISPARTIKOD").ToString.Trim
                txtSevkPostaKodu.Text = oku.Item("IRSFISPOSTAKOD").ToString.Trim
                txtIrsFisRefNo.Text = oku.Item("IRSFISREFNO").ToString.Trim
                ' An empty time value leaves the editor blank; otherwise only hours and minutes
                ' are kept, in 24-hour form.
                txtIrsFisSaat.EditValue = If(oku.Item("IRSFISSAAT").ToString.Trim = "", "", CDate(oku.Item("IRSFISSAAT")).ToString("HH:mm"))
                txtIrsFisSatKod.Text = oku.Item("IRSFISSATKOD").ToString.Trim
                txtIrsFisSevNo.Text = oku.Item("IRSFISSEVNO").ToString.Trim
                txtIrsFisStkRefNo.Text = oku.Item("IRSFISSTKREFNO").ToString.Trim
                ' Unlike the other dates, the record date gets no 1900 check and is always
                ' assigned as a date.
                txtIrsFisTar.EditValue = CDate(oku.Item("IRSFISTAR").ToString.Trim)
                txtIrsFisTcKimlikNo.Text = oku.Item("IRSFISTCKIMLIKNO").ToString.Trim
                txtIrsFisTevfikatFlag.Checked = CBool(oku.Item("IRSFISTEVKIFATFLAG").ToString.Trim)
                txtIrsFisTevNo.Text = oku.Item("IRSFISTEVNO").ToString.Trim
                txtIrsFisTevOran.EditValue = oku.Item("IRSFISTEVORAN").ToString.Trim
                txtIrsFisTevTutar.EditValue = oku.Item("IRSFISTEVTUTAR").ToString.Trim
                txtIrsFisTipi.Text = oku.Item("IRSFISTIPI").ToString.Trim
                txtIrsFisTopOtv.Text = oku.Item("IRSFISTOPOTV").ToString.Trim
                txtIrsFisTrnRefNo.Text = oku.Item("IRSFISTRNREFNO").ToString.Trim
                txtIrsFisTrnTar.EditValue = If(CDate(oku.Item("IRSFISTRNTAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISTRNTAR").ToString.Trim))
                txtIrsFisTrnTipi.Checked = CBool(oku.Item("IRSFISTRNTIPI").ToString.Trim)
                txtSevkUlke.Text = oku.Item("IRSFISULKE").ToString.Trim
                txtIrsFisVadeTar.EditValue = If(CDate(oku.Item("IRSFISVADETAR").ToString.Trim).Year = 1900, "", CDate(oku.Item("IRSFISVADETAR").ToString.Trim))
                txtIrsFisVerDaire.Text = oku.Item("IRSFISVERDAIRE").ToString.Trim
                txtIrsFisVerHesaNo.Text = oku.Item("IRSFISVERHESNO").ToString.Trim
                txtIrsFisBasFlag.Checked = CBool(oku.Item("IRSFISBASFLAG").ToString.Trim)
                txtIrsFisEFatFlag.EditValue = oku.Item("IRSFISEFATFLAG").ToString.Trim

                Dim SevkAdresNo As Integer
                ' Read into a local before the reader is closed, because the reader's values are
                ' unavailable afterwards. The string is converted implicitly to Integer.
                SevkAdresNo = oku.Item("IRSFISADRESNO").ToString
                ' The reader must be closed before cmd is reused by the data adapters below,
                ' because the connection cannot run a new command while a reader is open on it.
                oku.Close()
                UserDetayTan1.Doldur(Moduller.Irsaliye, fisrefno, "")
                ' Adrbekle is held True only while an address-number editor is being assigned, and
                ' is reset right after. The same pattern is used for code 80 below.
                Adrbekle = True
                txtFatAdresNo.EditValue = 0
                txtSevkAdresNo.EditValue = SevkAdresNo
                Adrbekle = False

                ' Each line row gets two extra columns from TIRSHARTOPLAM, matched on reference,
                ' stock code and IHTTIPI equal to the line's IRSHARSIRANO. IHTKONU '1' gives the
                ' text IRSHARAMBALAJ, defaulting to '', and IHTKONU '2' gives the number
                ' IRSHARAMBALAJMIK, defaulting to 0. Rows come back in line order.
                cmd.CommandText = "select *,
ISNULL((SELECT TOP 1 IHTACIKLAMA1 FROM " & Islemler.SirketName & "..TIRSHARTOPLAM WHERE IHTREFNO=IRSHARREFNO AND IHTKARTKOD=IRSHARSTKKOD AND IHTTIPI=IRSHARSIRANO " & _
                " AND IHTKONU='" & CStr(1) & "'),'') AS IRSHARAMBALAJ,
ISNULL((SELECT TOP 1 IHTSAYI1 FROM " & Islemler.SirketName & "..TIRSHARTOPLAM WHERE IHTREFNO=IRSHARREFNO AND IHTKARTKOD=IRSHARSTKKOD  " & _
 " AND IHTTIPI=IRSHARSIRANO AND IHTKONU='" & CStr(2) & "'),0) AS IRSHARAMBALAJMIK 
from IRSHAR WITH(NOLOCK) WHERE 1=1 and IRSHARREFNO='" & fisrefno & "' order by IRSHARSIRANO"
                Dim adpGrid As New SqlDataAdapter(cmd)
                Dim dtGrid As New DataTable
                ' The connection is already open, so Fill leaves it open for the next query.
                adpGrid.Fill(dtGrid)
                GridControl1.DataSource = dtGrid

                ' If two rows share a code, the loop below lets the later row overwrite the
                ' earlier one.
                cmd.CommandText = "SELECT * FROM IRSFISTOPLAM WHERE IFTREFNO ='" & fisrefno & "' order by IFTKONU"
                Dim adp As New SqlDataAdapter(cmd)
                Dim dt As New DataTable
                adp.Fill(dt)
                ' Built from the type text loaded from IRSFISTIPI above, so it must come after the
                ' header fill.
                Dim Manage As New ManageFisTip(Islemler.Command, txtIrsFisTipi.Text.Trim, Moduller.Irsaliye, Islemler.MasterName)
                TipFis = Manage.ParamFisTip.Irsaliye
                TipGenel = Manage.ParamFisTip.IrsaliyeGenel
                ' Every editor fed by the code loop is cleared first, so values from a previously
                ' shown record cannot survive when this record has no row for that code.
                txtFatAdresNo.EditValue = Nothing
                txtSevkYetkili.Text = ""
                txtSevkAdrTelNo.Text = ""
                txtFatAdrYetkili.Text = ""
                txtFatAdrTelNo.Text = ""
                txtFatAdr1.Text = ""
                txtFatAdr2.Text = ""
                txtFatAdr3.Text = ""
                txtFatAdrUlke.Text = ""
                txtFatAdrIl.Text = ""
                txtFatAdrIlce.Text = ""
                txtFatPostaKodu.Text = ""
                txtAdrTasKod.Text = ""
                txtAdrTasYetkili.Text = ""
                txtAdrTasVerHNo.Text = ""
                txtAdrTasTarih.EditValue = Nothing
                txtAdrTasTakipNo.Text = ""
                txtIskontoYuzde.EditValue = Nothing
                txtIskontoTutar.EditValue = Nothing
                txtGonderimSekli.EditValue = Nothing
                txtEposta.Text = ""
                txtTasiyiciKod.Text = ""
                txtTasiyiciUnvan.Text = ""
                txtVergiKimlikTipi.SelectedIndex = 0
                txtVergiKimlikNo.Text = ""
                txtTeslimEden.Text = ""
                txtSurucuKodu.Text = ""
                txtSurucuAdi.Text = ""
                txtSurucuSoyadı.Text = ""
                txtSurucuTcNo.Text = ""
                txtAracPlaka.Text = ""
                ' Rows whose code is not listed in the Select Case are ignored.
                For i As Integer = 0 To dt.Rows.Count - 1

                    Dim IFTKONU As String = dt.Rows(i).Item("IFTKONU").ToString
                    Dim IFTACIKLAMA1 As String = dt.Rows(i).Item("IFTACIKLAMA1").ToString
                    ' An empty IFTTAMSAYI1 makes CInt throw and ends in the Catch. The amount and
                    ' rate fall back to 0 instead: a NULL IFTORAN becomes "" through ToString and
                    ' then 0.
                    Dim IFTTAMSAYI1 As Integer = CInt(dt.Rows(i).Item("IFTTAMSAYI1").ToString)
                    Dim IFTTUTAR As Decimal = If(dt.Rows(i).Item("IFTTUTAR").ToString = "", 0, CDec(dt.Rows(i).Item("IFTTUTAR").ToString))
                    Dim IFTORAN As Decimal = If(dt.Rows(i).Item("IFTORAN").ToString = "", 0, CDec(dt.Rows(i).Item("IFTORAN").ToString))

                    Select Case IFTKONU
                        Case "80"
                            Adrbekle = True
                            txtFatAdresNo.EditValue = IFTTAMSAYI1
                            Adrbekle = False
                        Case "81" : txtSevkYetkili.Text = IFTACIKLAMA1.ToString
                        Case "82" : txtSevkAdrTelNo.Text = IFTACIKLAMA1.ToString
                        Case "83" : txtFatAdrYetkili.Text = IFTACIKLAMA1.ToString
                        Case "84" : txtFatAdrTelNo.Text = IFTACIKLAMA1.ToString
                        Case "85" : txtFatAdr1.Text = IFTACIKLAMA1.ToString
                        Case "86" : txtFatAdr2.Text = IFTACIKLAMA1.ToString
                        Case "87" : txtFatAdr3.Text = IFTACIKLAMA1.ToString
                        Case "88" : txtFatAdrUlke.Text = IFTACIKLAMA1.ToString
                        Case "89" : txtFatAdrIl.Text = IFTACIKLAMA1.ToString
                        Case "90" : txtFatAdrIlce.Text = IFTACIKLAMA1.ToString
                        Case "91" : txtFatPostaKodu.Text = IFTACIKLAMA1.ToString
                        Case "92" : txtAdrTasKod.Text = IFTACIKLAMA1.ToString
                        Case "93" : txtAdrTasYetkili.Text = IFTACIKLAMA1.ToString
                        Case "94" : txtAdrTasVerHNo.Text = IFTACIKLAMA1.ToString
                        ' Code 95 takes its value from IFTVADETAR rather than IFTACIKLAMA1, with
                        ' the same 1900-means-empty rule.
                        Case "95" : txtAdrTasTarih.EditValue = If(CDate(dt.Rows(i).Item("IFTVADETAR").ToString.Trim).Year = 1900, "", CDate(dt.Rows(i).Item("IFTVADETAR").ToString.Trim))
                        Case "96" : txtAdrTasTakipNo.Text = IFTACIKLAMA1.ToString
                        ' One row with code 31 fills both the discount percentage and the discount
                        ' amount.
                        Case "31"
                            txtIskontoYuzde.EditValue = IFTORAN
                            txtIskontoTutar.EditValue = IFTTUTAR
                        Case "6754"
                            txtGonderimSekli.EditValue = IFTTAMSAYI1
                        Case "6755" : txtEposta.Text = IFTACIKLAMA1.ToString
                        Case "6757" : txtTasiyiciKod.Text = IFTACIKLAMA1.ToString
                        Case "6417" : txtTasiyiciUnvan.Text = IFTACIKLAMA1.ToString
                        ' The integer is turned into a string and converted back implicitly when
                        ' it is assigned to SelectedIndex.
                        Case "6418" : txtVergiKimlikTipi.SelectedIndex = IFTTAMSAYI1.ToString
                        Case "6419" : txtVergiKimlikNo.Text = IFTACIKLAMA1.ToString
                        Case "6753" : txtTeslimEden.Text = IFTACIKLAMA1.ToString
                        Case "6758" : txtSurucuKodu.Text = IFTACIKLAMA1.ToString
                        Case "6421" : txtSurucuAdi.Text = IFTACIKLAMA1.ToString
                        Case "6422" : txtSurucuSoyadı.Text = IFTACIKLAMA1.ToString
                        Case "6423" : txtSurucuTcNo.Text = IFTACIKLAMA1.ToString
                        Case "6424" : txtAracPlaka.Text = IFTACIKLAMA1.ToString
                    End Select
                Next
                ' All reads are finished at this point, and the grid work below does not use the
                ' connection.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Dim intSira As Integer = 0
                ' intSira starts at 0 and is checked after each increment, so AddNewRow runs 51
                ' times before intSira reaches 51 and the loop stops.
                Do
                    GridViewIrsaliyeKalem.AddNewRow()
                    intSira = intSira + 1
                Loop Until intSira > 50
                ' Puts focus back on the first row after the blank rows are added.
                GridViewIrsaliyeKalem.FocusedRowHandle = 0

            Else
                ' The reader is closed before the connection is closed. Execution then continues
                ' past End If into the layout and totals steps.
                oku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("İrsaliye Fişi Bulunamadı ...", True)
            End If

            ' Runs on both branches. The grid is passed with a key made of the form name plus the
            ' trimmed type text, so each record type gets its own key. On the not-found branch the
            ' type text is whatever the form already held.
            Dim Save As New SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            Save.EventObject(Me.GridViewIrsaliyeKalem, Me.Name & txtIrsFisTipi.Text.Trim)
            ' Called after the grid has been bound, so the totals are computed from the loaded
            ' rows.
            Call irsaliye_alttoplam()
            bekle = False
        Catch ex As Exception
            ' Closes the connection if the failure happened while it was open, then reports the
            ' exception. Editors filled before the failure keep their new values.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try
    End Sub

#End Region

End Class
