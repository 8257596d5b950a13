' Handles the currency buttons and the invoicing command of the waybill form. The rate and
' currency-type editors work the same way: button 0 opens a lookup dialog and copies its first
' selected row into the currency fields, while button 1 passes the editor to Degistir. Invoicing
' checks, in order, the cancel flag, the invoice module setting, and the waybill and invoice
' references. It then asks for a slip type, opens the invoicing form for this one waybill and
' reloads the waybill through eski_irsaliye.
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Editors
Imports DevExpress.XtraEditors
Imports ObredexCommon

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Public Enum CariMuhasebeBilgi
        OdemeSekli = 2
        TeslimatSekli = 3
    End Enum


    Private Sub txtIrsFisDovKur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisDovKur.ButtonClick
        Try
            If e.Button.Index = 0 Then
                ' The rate history lookup starts at the date in txtIrsFisDovTar, or at the current
                ' time when that field is empty or has no value.
                Dim DovKurFrm As New ObredexForms.FrmListDovKurGecmis(If(txtIrsFisDovTar.EditValue Is Nothing Or txtIrsFisDovTar.Text = "", Now, CDate(txtIrsFisDovTar.EditValue)))
                If DovKurFrm.ShowDialog() = DialogResult.OK Then
                    ' Date, code, rate and type are all taken from the same first row, so the four
                    ' fields always describe one rate record.
                    txtIrsFisDovTar.EditValue = DovKurFrm.Result(0).DovTar
                    txtIrsFisDovKod.EditValue = DovKurFrm.Result(0).DovKod
                    txtIrsFisDovKur.EditValue = DovKurFrm.Result(0).DovKur
                    txtIrsFisDovTur.EditValue = DovKurFrm.Result(0).DovTur
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub txtIrsFisDovTur_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtIrsFisDovTur.ButtonClick
        Try
            If e.Button.Index = 0 Then
                Dim DovTurFrm As New ObredexForms.FrmListDovizTur
                If DovTurFrm.ShowDialog() = DialogResult.OK Then
                    ' Only the type code is written here; any rate, date or code already on the
                    ' form is left unchanged.
                    txtIrsFisDovTur.Text = DovTurFrm.Result(0).DovTurKod
                End If
            ElseIf e.Button.Index = 1 Then
                Degistir(sender)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnFaturalastir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFaturalastir.ItemClick
        Try
            If txtFatFisIptalFlag.Checked Then
                Msg.Mesaj("İptal Edilmiş İrsaliye Faturalaştırılamaz ...", True)
                Exit Sub
            End If
            If Islemler.Config(0).MdlFatura Then
                If txtIrsFisRefNo.Text <> "" Then
                    ' A waybill reference of "0" passes the empty check but ends here with no
                    ' message.
                    If txtIrsFisRefNo.Text <> "0" Then
                        ' An invoice reference that is empty or "0" counts as not yet invoiced;
                        ' any other value stops with a message.
                        If txtIrsFisFatRefNo.Text = "" Or txtIrsFisFatRefNo.Text = "0" Then
                            Dim FisTipNo As Integer = 0
                            Dim IrsRef As New List(Of Integer)
                            IrsRef.Add(CInt(txtIrsFisRefNo.Text.Trim))
                            ' The slip type list is filtered by txtIrsFisGcFlag converted to
                            ' Eta.Gcflag. That text must hold an integer, or CInt throws and the
                            ' Catch reports the error.
                            Dim FisTipList As New ObredexFaturaForms.FrmFatFisTipList(CType(CInt(txtIrsFisGcFlag.Text.Trim), Eta.Gcflag), 0)
                            If FisTipList.ShowDialog = DialogResult.OK Then
                                FisTipNo = FisTipList.Result(0).FisTipNo
                                Dim FatLast As New ObredexFaturaForms.FrmFaturalastirma(IrsRef, Baglan, ObredexFaturaForms.FrmFaturalastirma.FatModul.Irsaliye, Islemler.SirketName, FisTipNo)
                                FatLast.ShowDialog()
                                ' The waybill is reloaded by its reference after the invoicing
                                ' dialog closes, whatever result that dialog returns.
                                eski_irsaliye(IrsRef(0))
                            End If
                        Else
                            Msg.Mesaj("Bu İrsaliyenin Faturası Bulunmaktadır ...", True)
                            Exit Sub
                        End If
                    End If
                Else
                    Msg.Mesaj("Faturalaşacak Kayıt Bulunamadı ...", True)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

End Class
