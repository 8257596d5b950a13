' Loads a customer card into the delivery-note header and keeps the header state in step with
' edits. irsaliye_carigetir reads one card through the shared Baglan connection, rejects inactive
' or blacklisted cards, and fills the tax and identity fields. It then closes the connection and
' loads the shipping and billing addresses, then the accounting and balance data. When no card
' matches, it opens the customer list and calls itself with the chosen code. The change handlers
' clear dependent fields when the code is emptied and set the shared bekle flag.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports ObredexCariForms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.TScript
Imports ObredexCommon.Obredex.Data.TTech.Repository
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Enums

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Blank or whitespace input and Nothing return 0. Any other value goes through CDec, so text
    ''' that is not a number throws to the caller.
    ''' </summary>
    Private Function DecimalFormat(input As Object) As Decimal
        If input Is Nothing OrElse input.ToString.Trim = "" Then
            Return 0
        Else
            Return CDec(input)
        End If
    End Function

    Private Sub txtteslimatsekli_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtteslimatsekli.ButtonClick
        Try
            ' Only the button at index 1 acts. Building TeslimatTip with the command and this
            ' editor is the whole action, and any exception is silently dropped.
            If e.Button.Index = 1 Then
                Dim teslimattip As New TeslimatTip(Islemler.Command, txtteslimatsekli)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Sub irsaliye_carigetir(carkod As String)

        Try
            ' Baglan may have been left open by other code, and opening an open connection throws,
            ' so it is closed first.
            If Baglan.State = ConnectionState.Open Then
                Baglan.Close()
            End If

            Baglan.Open()

            Dim Sorgu As New SqlClient.SqlCommand

            Sorgu.Connection = Baglan

            ' The CariKisit.Sorgu() filter is appended, so a code that exists but fails the filter
            ' is treated as not found. TC is the matching KIMLIKLER number, or an empty string.
            Sorgu.CommandText = "SELECT TOP 1 CARKOD,CARUNVAN,CARYETKILI,CARIRSADRNO,CARFATADRNO,CARYAZADRNO,CAREFATFLAG,CARCALFLAG,CARKARALISTEFLAG,CARKARALISTEACK,CARUYARI,CARVERDAIRE,CARVERHESNO,
        ISNULL((SELECT TOP 1 KIMMERNISNO FROM KIMLIKLER WHERE KIMKOD=CARKOD AND KIMMODUL=2 AND KIMITEMNO=1),'') AS TC FROM CARKART with(nolock) WHERE 1=1 " & CariKisit.Sorgu() & " AND CARKOD=@CARKOD"
            ' Codes are uppercased and passed as a parameter, so "abc" looks up "ABC".
            Sorgu.Parameters.AddWithValue("@CARKOD", carkod.ToUpper)

            Dim Oku As SqlClient.SqlDataReader = Sorgu.ExecuteReader

            If Oku.Read Then

                Dim KArasiparisNedeni As String = Oku("CARKARALISTEACK").ToString.Trim
                Dim CariyeAitUyari As String = Oku("CARUYARI").ToString.Trim

                ' The inactive check runs before the blacklist check. Either one stops the load
                ' before any field is filled.
                If Oku("CARCALFLAG").ToString.Trim = "0" Then
                    Msg.Mesaj("Seçmiş Olduğunuz Cari Kart Çalışma Durumu Kapalı Olarak İşaretlenmiş ...", True)
                    If Baglan.State = ConnectionState.Open Then
                        Baglan.Close()
                    End If
                    Exit Sub
                ElseIf Oku("CARKARALISTEFLAG").ToString.Trim = "1" Then
                    ' A blacklisted card shows its own reason text when one is stored, and a
                    ' generic warning otherwise.
                    If KArasiparisNedeni.ToString.Trim <> "" Then
                        Msg.Mesaj(KArasiparisNedeni.ToString.Trim, True)
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                        Exit Sub
                    Else
                        Msg.Mesaj("Dikkat Seçmiş Olduğunuz Cari Kart Kara Liste Olarak İşaretlenmiş ...", True)
                        If Baglan.State = ConnectionState.Open Then
                            Baglan.Close()
                        End If
                        Exit Sub
                    End If
                Else

                    ' A card warning is shown without blocking, and loading continues.
                    If CariyeAitUyari.Trim <> "" Then
                        Msg.Mesaj(CariyeAitUyari.ToString.Trim, False)
                    End If

                    Me.txtIrsFisCarKod.Text = Oku("CARKOD").ToString.Trim
                    Me.txtIrsFisCarUnvan.Text = Oku("CARUNVAN").ToString.Trim
                    Me.txtIrsFisVerDaire.Text = Oku("CARVERDAIRE").ToString.Trim
                    Me.txtIrsFisVerHesaNo.Text = Oku("CARVERHESNO").ToString.Trim
                    Me.txtIrsFisTcKimlikNo.Text = Oku("TC").ToString.Trim
                    Me.txtIrsFisEFatFlag.EditValue = Oku("CAREFATFLAG").ToString.Trim

                    '***ADRESLERDE DOLDURULUYOR.

                    Dim Yazir As Integer = CInt(Oku("CARYAZADRNO").ToString)
                    ' CInt of an empty column throws, and the error is reported by the Catch
                    ' below.
                    Dim IrsAdr As Integer = CInt(Oku("CARIRSADRNO").ToString)

                    Dim FatAdr As Integer = CInt(Oku("CARFATADRNO").ToString)

                    ' The reader and connection are closed here, so the address loaders start with
                    ' Baglan closed.
                    Oku.Close()

                    If Baglan.State = ConnectionState.Open Then
                        Baglan.Close()
                    End If

                    SevkAdresGetir(carkod, IrsAdr)
                    FatAdresGetir(carkod, FatAdr)

                End If
            Else
                Oku.Close()
                If Baglan.State = ConnectionState.Open Then
                    Baglan.Close()
                End If

                ' The search box is filled from the form's code box, not from carkod.
                Dim CariListe As New FrmListCarKart(True)
                CariListe.txtAra.Text = txtIrsFisCarKod.Text.Trim.ToUpper

                If CariListe.ShowDialog() = DialogResult.OK Then
                    ' The nested call loads the chosen customer and does its own refresh, so this
                    ' call ends here.
                    irsaliye_carigetir(CariListe.Result(0).CarKod)
                    Exit Sub
                End If

            End If

            ' This is reached after a normal load, or after the list was cancelled. On cancel, the
            ' text box keeps its previous code while the balance uses the carkod argument.
            CariMuhasebeBilgiGetir(txtIrsFisCarKod.Text.Trim, Moduller.Cari)
            UserCariBakiye1.Getir(carkod)

        Catch ex As Exception
            ' The connection is closed before the error is shown, so the next call does not find
            ' it open.
            If Baglan.State = System.Data.ConnectionState.Open Then
                Baglan.Close()
            End If
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub IRSFISCARKOD_TextChanged(sender As Object, e As EventArgs) Handles txtIrsFisCarKod.TextChanged
        Try
            ' Emptying the code clears the name, address and tax fields and refreshes the balance
            ' with an empty code. It also disables the button for the selected card.
            If txtIrsFisCarKod.Text.Trim = "" Then
                txtIrsFisCarUnvan.Text = ""
                txtSevkAdres.Text = ""
                txtSevkAdres2.Text = ""
                txtSevkAdres3.Text = ""
                txtSevkIl.Text = ""
                txtSevkIlce.Text = ""
                txtSevkUlke.Text = ""
                txtIrsFisVerDaire.Text = ""
                txtIrsFisVerHesaNo.Text = ""
                txtIrsFisTcKimlikNo.Text = ""
                txtSevkPostaKodu.Text = ""

                UserCariBakiye1.Getir(txtIrsFisCarKod.Text.Trim)
                btnSeciliCariKarti.Enabled = False
            Else
                btnSeciliCariKarti.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridViewIrsaliyeKalem_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridViewIrsaliyeKalem.CellValueChanged
        Try

            ' Cell totals are recalculated only while YanBekle is set, and the edit is also marked
            ' as unsaved through bekle.
            If YanBekle Then
                bekle = True
                YanTopla(e)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any change in these header fields marks the note as having unsaved edits.
    ''' </summary>
    Private Sub Baslik_TextChanged(sender As Object, e As EventArgs) Handles txtIrsFisCarKod.TextChanged, txtIrsFisCarUnvan.TextChanged, txtIrsFisTar.TextChanged, txtIrsFisVadeTar.TextChanged, txtIrsFisEvrakNo.TextChanged, txtIrsFisEvrakNo2.TextChanged, txtIrsFisEvrakNo3.TextChanged, txtIrsFisOzKod1.TextChanged, txtIrsFisOzKod2.TextChanged, txtIrsFisOzKod3.TextChanged, txtNot.TextChanged, txtIrsFisVerDaire.TextChanged, txtIrsFisVerHesaNo.TextChanged, txtIrsFisAnaDepo.TextChanged, txtIrsFisSatKod.TextChanged, txtSevkAdres.TextChanged, txtFatAdr1.TextChanged
        ' bekle is shared with the grid handler. txtIrsFisCarKod also fires
        ' IRSFISCARKOD_TextChanged, so a code change both clears fields and marks the note as
        ' changed.
        bekle = True
    End Sub
End Class
