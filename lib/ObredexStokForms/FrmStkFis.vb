Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The stock slip (STKFIS) with its lines (STKHAR), as a delivery note wrote it.</summary>
Public Class FrmStkFis
    Inherits KartFormu

    Public Sub New()
        ' Read-only mode: the slip is shown but never written.
        MyBase.New("Ürün Fişi", True, New DataGridView, "STKFISREFNO|Ref No", "STKFISTIPI|Fiş Tipi", "STKFISEVRAKNO1|Evrak No", "STKFISTAR|Tarih", "STKFISCARKOD|Cari Kodu", "STKFISACIKLAMA|Açıklama")
    End Sub

    ''' <summary>
    ''' An unknown RefNo clears the boxes and leaves the grid empty. The title changes only if both
    ''' queries succeed.
    ''' </summary>
    Public Sub EskiStkFis(RefNo As String)
        Try
            Dim dt As DataTable = Tablo("SELECT * FROM STKFIS WHERE STKFISREFNO=@REFNO", "@REFNO", RefNo)
            Goster(Kart, If(dt.Rows.Count > 0, dt.Rows(0), Nothing))
            Grid.DataSource = Tablo("SELECT STKHARSIRANO AS Sira, STKHARSTKKOD AS Kod, STKHARSTKCINS AS Cinsi, STKHARDEPOKOD AS Depo, STKHARMIKTAR AS Miktar, " &
                "STKHARSTKBRM AS Birim, STKHARFIYAT AS Fiyat, STKHARTUTAR AS Tutar FROM STKHAR WHERE STKHARREFNO=@REFNO ORDER BY STKHARSIRANO", "@REFNO", RefNo)
            Text = "Ürün Fişi - " & RefNo
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
