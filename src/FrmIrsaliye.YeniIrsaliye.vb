' Two routines on a partial form. One clears the form's header, address, currency, tax, approval
' and carrier editors to defaults. It then checks the requested slip type in two type tables and
' binds an empty line grid. The other fills the delivery and payment selectors from control rows
' kept for an account code. Both close and reopen the shared Baglan connection before querying,
' and both report errors through Msg.Hata instead of rethrowing them.
Imports DevExpress.XtraBars.Docking2010
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Container
Imports DevExpress.XtraEditors.Layout
Imports DevExpress.XtraLayout
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports ObredexCommon.Obredex.Data.Eta.Models
Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents lets Handles clauses subscribe to these editors' events. Being Public, they can
    ''' also be set from outside the form.
    ''' </summary>
    Public WithEvents txIrsFisOdemeKod As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisTcKimlikNo As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisVerHesaNo As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisVerDaire As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisFatKont As DevExpress.XtraEditors.CheckEdit
    Public WithEvents txtFatFisIptalFlag As DevExpress.XtraEditors.CheckEdit
    Public WithEvents txtIrsFisKdvDahilFlag As DevExpress.XtraEditors.CheckEdit
    Public WithEvents txtIrsFisBasFlag As DevExpress.XtraEditors.CheckEdit
    Public WithEvents txtIrsFisFatNo As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisKapFlag As DevExpress.XtraEditors.CheckEdit
    Public WithEvents txtIrsFisCarUnvan As DevExpress.XtraEditors.ButtonEdit
    Public WithEvents txtIrsFisEvrakNo3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisSaat As DevExpress.XtraEditors.TimeEdit
    Public WithEvents txtIrsFisEvrakNo2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisEvrakNo As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisVadeTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisFatTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtAdrTasTarih As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisKdvVadeTar As DevExpress.XtraEditors.DateEdit
    Public WithEvents txtIrsFisOnayNot As DevExpress.XtraEditors.TextEdit
    Public WithEvents txtIrsFisKontNot As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' Steps run in a fixed order: reset every field, look up the type rows, load TipFis/TipGenel,
    ''' bind the grid, then apply the default account. If either type lookup finds no row, the form
    ''' shows a message, closes and exits with the fields already cleared. bekle is set to False
    ''' only when the whole path completes; an exception leaves it unchanged.
    ''' </summary>
    Public Sub yeni_irsaliye(ByVal irsfistip As Integer)
        Try

            Me.txtIrsFisTar.EditValue = Now
            Me.txtIrsFisEvrakNo.Text = ""
            Me.txtIrsFisEvrakNo2.Text = ""
            Me.txtIrsFisEvrakNo3.Text = ""


            Me.txtIrsFisVadeTar.EditValue = Nothing

            Me.txtIrsFisCarKod.Text = ""
            Me.txtIrsFisCarUnvan.Text = ""

            Me.txtIrsFisFatNo.Text = "" 'Fatura No
            Me.txtIrsFisFatTar.EditValue = Nothing
            Me.txtIrsFisSaat.Text = ""
            Me.txtIrsFisKapFlag.Checked = False
            Me.txtIrsFisBasFlag.Checked = False
            Me.txtIrsFisKdvDahilFlag.Checked = False
            Me.txtFatFisIptalFlag.Checked = False


            Me.txtIrsFisFatKont.Checked = False

            ' The delivery editor starts at -1 here, while CariMuhasebeBilgiGetir resets it to 0.
            Me.txtteslimatsekli.EditValue = -1
            Me.txtodemesekli.SelectedIndex = 0



            ' The main depot and the three special codes start from the parameter list rather than
            ' blank.
            Me.txtIrsFisAnaDepo.Text = Params.ParamList.Depo.KAnaDepoKodu
            Me.txtIrsFisSatKod.Text = ""
            Me.txIrsFisOdemeKod.Text = ""
            Me.txtIrsFisPartiKod.Text = ""
            Me.txtIrsFisMasMer.Text = ""

            Me.txtIrsFisOzKod1.Text = Params.ParamList.Irsaliye.KFisOzelKodOnDegerOzelKod1
            Me.txtIrsFisOzKod2.Text = Params.ParamList.Irsaliye.KFisOzelKodOnDegerOzelKod2
            Me.txtIrsFisOzKod3.Text = Params.ParamList.Irsaliye.KFisOzelKodOnDegerOzelKod3


            Me.txtIrsFisDisKod.Text = ""
            Me.txtIrsFisDisTip.Text = ""


            ' The shipping address number starts at 1 while the address lines are blanked.
            Me.txtSevkAdresNo.EditValue = 1
            Me.txtSevkAdres.Text = ""
            Me.txtSevkAdres2.Text = ""
            Me.txtSevkAdres3.Text = ""
            Me.txtSevkPostaKodu.Text = ""
            Me.txtSevkUlke.Text = ""
            Me.txtSevkIl.Text = ""
            Me.txtSevkIlce.Text = ""


            Me.txtIrsFisVerDaire.Text = ""
            Me.txtIrsFisVerHesaNo.Text = ""
            Me.txtIrsFisTcKimlikNo.Text = ""

            Me.txtIrsFisDovTar.EditValue = Nothing
            Me.txtIrsFisDovKod.Text = ""
            Me.txtIrsFisDovTur.Text = ""
            ' Numeric editors receive 0D so they hold Decimal values, not Integer.
            Me.txtIrsFisDovKur.EditValue = 0D


            Me.txtIrsFisGenDovTop.EditValue = 0D

            Me.txtIrsFisKdvOrani.EditValue = 0D
            Me.txtIrsFisKdvVadeTar.EditValue = Nothing

            Me.txtIrsFisTevOran.EditValue = 0D
            Me.txtIrsFisTevTutar.EditValue = 0D


            Me.txtIrsFisOtvFlag.Checked = False
            Me.txtIrsFisOtvKdvBlokaj.Checked = False

            Me.txtIrsFisTopOtv.EditValue = 0D



            Me.txtIrsFisHazKod.Text = ""
            Me.txtIrsFisHazNot.Text = ""
            Me.txtIrsFisHazTar.EditValue = Nothing

            Me.txtIrsFisKontKod.Text = ""
            Me.txtIrsFisKontNot.Text = ""
            Me.txtIrsFisKontTar.EditValue = Nothing

            Me.txtIrsFisOnayKod.Text = ""
            Me.txtIrsFisOnayNot.Text = ""
            Me.txtIrsFisOnayTar.EditValue = Nothing

            ' Marks the slip as created from the Irsaliye module.
            Me.txtIrsFisKaynak.EditValue = Enums.Moduller.Irsaliye
            Me.txtIrsFisRefNo.Text = ""
            Me.txtIrsFisStkRefNo.Text = ""
            Me.txtIrsFisFatRefNo.Text = ""

            Me.txtIrsFisFatTar.EditValue = Nothing
            Me.txtIrsFisFatFlag.Checked = False

            ' User number and workplace code come from the current session in Islemler.
            Me.txtIrsFisSevNo.Text = Islemler.KulSevNo.ToString()
            Me.txtIrsFisIsyKod.Text = Islemler.Ozellikler.IsyeriKodu.ToString().Trim()
            Me.txtIrsFisTrnTar.EditValue = Nothing
            Me.txtIrsFisTrnRefNo.Text = ""
            Me.txtIrsFisTrnTipi.Checked = False
            Me.txtIrsFisTipi.Text = irsfistip.ToString().Trim()
            Me.txtIrsFisEFatFlag.EditValue = Nothing
            Me.txtGonderimSekli.EditValue = Nothing
            ' DovTar was set to Nothing above; this later assignment wins, so a new slip's
            ' currency date is the current time.
            Me.txtIrsFisDovTar.EditValue = Now


            Me.txtAdrTasKod.Text = ""
            Me.txtAdrTasYetkili.Text = ""
            Me.txtAdrTasVerHNo.Text = ""
            Me.txtAdrTasTarih.EditValue = Nothing
            Me.txtAdrTasTakipNo.Text = ""
            Me.txtTasiyiciKod.Text = ""
            Me.txtTasiyiciUnvan.Text = ""
            Me.txtVergiKimlikTipi.SelectedIndex = 0
            Me.txtVergiKimlikNo.Text = ""

            Me.txtTeslimEden.Text = ""
            Me.txtSurucuKodu.Text = ""
            Me.txtSurucuAdi.Text = ""
            Me.txtSurucuSoyadı.Text = ""
            Me.txtSurucuTcNo.Text = ""
            Me.txtAracPlaka.Text = ""

            ' Loads the user detail panel for this module with -1 and an empty string as its other
            ' arguments.
            Me.UserDetayTan1.Doldur(Enums.Moduller.Irsaliye, -1, "")


            ' Closing first means the connection is freshly opened whatever state an earlier call
            ' left it in.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim SQLcmd As New SqlCommand()
            SQLcmd.Connection = Baglan

            ' The first lookup reads the general type table in the master database; irsfistip is
            ' an Integer, so only digits enter the text.
            SQLcmd.CommandText = "select * from " + Islemler.MasterName + "..IRSGENFISTIP WITH(NOLOCK) WHERE IRSGENFTNO='" & irsfistip & "'"
            Dim SqlReader As SqlDataReader = SQLcmd.ExecuteReader
            ' Values from the general type row go into editors that the rest of the form reads
            ' later.
            If SqlReader.Read() Then  ' kayıt varmı?
                Me.IRSFISKAYONC.Text = SqlReader.Item("IRSGENFTKAYONC").ToString().Trim()
                Me.txtIrsFisIadeFlag.Text = SqlReader.Item("IRSGENFTIADE").ToString().Trim()
                Me.txtIrsFisGcFlag.Text = SqlReader.Item("IRSGENFTTIP").ToString().Trim()
                Me.IRSFISSTKFISFLAG.Text = SqlReader.Item("IRSGENFTSTK").ToString().Trim()
                ' The reader must be closed before SQLcmd runs again, because a connection without
                ' multiple active result sets allows only one open reader.
                SqlReader.Close()


                ' This query has no database prefix, so it runs against whatever database Baglan
                ' is connected to.
                SQLcmd.CommandText = "select * from IRSFISTIP WITH(NOLOCK) WHERE IRSFTNO='" & irsfistip & "'"
                SqlReader = SQLcmd.ExecuteReader
                If SqlReader.Read() Then  ' kayıt varmı?

                    ' Each flag is checked only when the trimmed value is exactly "1"; NULL
                    ' becomes "" and leaves it unchecked.
                    Me.txtIrsFisFatKont.Checked = If(SqlReader.Item("IRSFTFATKONT").ToString().Trim() <> "1", False, True)
                    Me.IRSFISSTKTIPI.Text = SqlReader.Item("IRSFTSTKFTNO").ToString().Trim()
                    Me.IRSFISEVRAKTIPI.Text = SqlReader.Item("IRSFTEVRAKNO").ToString().Trim()
                    Me.IRSFISFATTIPI.Text = SqlReader.Item("IRSFTFATFTNO").ToString().Trim()
                    Me.txtIrsFisKdvDahilFlag.Checked = If(SqlReader.Item("IRSFTKDVDAHIL").ToString().Trim() <> "1", False, True)
                    Me.txtIrsFisKapFlag.Checked = If(SqlReader.Item("IRSFTKAPALI").ToString().Trim() <> "1", False, True)


                    Me.txtIrsFisTevNo.Text = SqlReader.Item("IRSFTTEVNO").ToString().Trim()
                    ' The tevfikat flag is derived from the code: any non-empty IRSFTTEVNO turns
                    ' it on.
                    If Me.txtIrsFisTevNo.Text <> "" Then
                        Me.txtIrsFisTevfikatFlag.Checked = True
                    Else
                        Me.txtIrsFisTevfikatFlag.Checked = False
                    End If
                    Me.txtIrsFisOtvFlag.Checked = If(SqlReader.Item("IRSFTOTVFLAG").ToString().Trim() <> "1", False, True)
                    Me.txtIrsFisOtvKdvBlokaj.Checked = If(SqlReader.Item("IRSFTKDVOTVBLOKAJ").ToString().Trim() <> "1", False, True)


                    ' This overwrites the IRSFTEVRAKNO value set a few lines above, so
                    ' IRSFISEVRAKTIPI ends up holding IRSFTEEVRAKNO.
                    Me.IRSFISEVRAKTIPI.Text = SqlReader.Item("IRSFTEEVRAKNO").ToString().Trim()
                    SqlReader.Close()


                Else
                    ' Same handling as a missing general type row: message, close, exit.
                    SqlReader.Close()
                    Msg.Mesaj("Fiş Tipi Bulunamadı ...", True)
                    Me.Close()
                    Exit Sub
                End If
            Else
                SqlReader.Close()
                Msg.Mesaj("Fiş Tipi Bulunamadı ...", True)
                Me.Close()
                Exit Sub
            End If


            ' ParamFisTip is called twice, once for each of the two type objects.
            Dim d As New Data.Eta.Manage.ManageFisTip(Islemler.Command, irsfistip, Enums.Moduller.Irsaliye, Islemler.MasterName)

            ' TipGenel.IRSGENFTTIP later decides the default account: 1 picks the purchase
            ' default, 2 the sales default, and any other value leaves the code blank.
            TipFis = d.ParamFisTip().Irsaliye
            TipGenel = d.ParamFisTip().IrsaliyeGenel


            ' WHERE 1=0 returns no rows, only the IRSHAR schema plus two computed columns: a
            ' packaging text and a numeric(28,9) quantity. The grid therefore gets those columns
            ' without loading any data.
            SQLcmd.CommandText = "select *,
'' AS IRSHARAMBALAJ,
cast(0 as numeric(28,9)) AS IRSHARAMBALAJMIK FROM   " + Islemler.SirketName + "..IRSHAR WITH(NOLOCK) WHERE 1=0"

            Dim SQLadp As New SqlClient.SqlDataAdapter(SQLcmd)
            Dim SqlTable2 As New DataTable()
            SQLadp.Fill(SqlTable2)


            GridControl1.DataSource = SqlTable2
            ' 0 To 50 adds 51 blank rows for line entry.
            For i = 0 To 50
                GridViewIrsaliyeKalem.AddNewRow()
            Next
            ' Totals are recalculated after the blank rows exist so the footer matches the grid.
            irsaliye_alttoplam()
            If TipGenel.IRSGENFTTIP = 1 Then
                Me.txtIrsFisCarKod.Text = Params.ParamList.Irsaliye.KDefaultAlisCari
            ElseIf TipGenel.IRSGENFTTIP = 2 Then
                Me.txtIrsFisCarKod.Text = Params.ParamList.Irsaliye.KDefaultSatisCari
            End If
            ' Account details are fetched only when a default code was actually configured for
            ' this direction.
            If Me.txtIrsFisCarKod.Text <> "" Then
                irsaliye_carigetir(Me.txtIrsFisCarKod.Text)
            End If
            ' Focus goes to the first of the blank rows.
            GridViewIrsaliyeKalem.FocusedRowHandle = 0

            Me.GridControl4.DataSource = ""

            ' The grid layout is saved and restored per user and per slip type; a form named
            ' FrmIrsaliye opening type 12 uses the key FrmIrsaliye12.
            Dim c As New Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            c.EventObject(Me.GridViewIrsaliyeKalem, Me.Name + irsfistip.ToString())

            Me.bekle = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads MUHKONTROL rows for the given module and account with MUHKONTISLEM 7. Item number 3
    ''' sets the delivery editor and item 2 sets the payment editor; all other item numbers are
    ''' ignored.
    ''' </summary>
    Public Sub CariMuhasebeBilgiGetir(ByVal _Carkod As String, ByVal _Modul As Enums.Moduller)

        Try

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd2 As New SqlCommand()
            cmd2.Connection = Baglan
            cmd2.CommandText = "SELECT * FROM " & Islemler.SirketName & "..MUHKONTROL WITH(NOLOCK) WHERE MUHKONTMODUL='" & _Modul & "' AND MUHKONTKOD=@Carkod AND MUHKONTISLEM='7'"
            ' A Nothing account code is sent as an empty string, which then matches only rows
            ' stored with an empty code.
            cmd2.Parameters.AddWithValue("@Carkod", If(_Carkod, ""))
            Dim da2 As New SqlDataAdapter(cmd2)
            Dim dt2 As New DataTable
            ' Defaults are set before filling, so an account with no matching rows ends with
            ' delivery 0 and empty payment.
            txtteslimatsekli.EditValue = 0 'Teslimat Şekli
            txtodemesekli.Text = "" 'Ödeme Şekli
            da2.Fill(dt2)
            If dt2.Rows.Count <> 0 Then
                For i = 0 To dt2.Rows.Count - 1
                    ' The item number is read as text and compared to numeric cases, so the text
                    ' "3" matches Case 3.
                    Select Case dt2.Rows(i)("MUHKONTITEMNO").ToString()

                        Case 3
                            ' CInt requires numeric stored text; any other value throws, is
                            ' reported below, and stops the loop with earlier rows already
                            ' applied.
                            txtteslimatsekli.EditValue = CInt(dt2.Rows(i)("MUHKONTSTR").ToString().Trim()) 'Teslimat Şekli
                        Case 2
                            txtodemesekli.Text = dt2.Rows(i)("MUHKONTSTR").ToString().Trim() 'Ödeme Şekli

                    End Select
                Next
            Else
                ' Repeats the reset already made before the fill, so the no-row outcome is the
                ' same either way.
                txtteslimatsekli.EditValue = 0 'Teslimat Şekli
                txtodemesekli.Text = "" 'Ödeme Şekli
            End If

        Catch ex As Exception
            ' Errors are only reported; the caller continues as if the call had succeeded.
            Msg.Hata(ex)
        End Try
    End Sub

End Class
