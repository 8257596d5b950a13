Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The stock slip (STKFIS) with its lines (STKHAR), as a delivery note wrote it.</summary>
Public Class FrmStkFis
    Inherits Form

    Private ReadOnly Panel As New TableLayoutPanel
    Private ReadOnly Fis As Dictionary(Of String, TextBox)
    Private ReadOnly Grid As New DataGridView
    Private WithEvents btnKapat As New Button With {.Text = "Kapat", .AutoSize = True}

    Public Sub New()
        Text = "Ürün Fişi"
        Fis = Alanlar(Panel, "STKFISREFNO|Ref No", "STKFISTIPI|Fiş Tipi", "STKFISEVRAKNO1|Evrak No", "STKFISTAR|Tarih", "STKFISCARKOD|Cari Kodu", "STKFISACIKLAMA|Açıklama")
        For Each t In Fis.Values : t.ReadOnly = True : Next
        Yerlestir(Me, Panel, Grid, btnKapat)
    End Sub

    Public Sub EskiStkFis(RefNo As String)
        Try
            Dim dt As DataTable = Tablo("SELECT * FROM STKFIS WHERE STKFISREFNO=@REFNO", "@REFNO", RefNo)
            Goster(Fis, If(dt.Rows.Count > 0, dt.Rows(0), Nothing))
            Grid.DataSource = Tablo("SELECT STKHARSIRANO AS Sira, STKHARSTKKOD AS Kod, STKHARSTKCINS AS Cinsi, STKHARDEPOKOD AS Depo, STKHARMIKTAR AS Miktar, " &
                "STKHARSTKBRM AS Birim, STKHARFIYAT AS Fiyat, STKHARTUTAR AS Tutar FROM STKHAR WHERE STKHARREFNO=@REFNO ORDER BY STKHARSIRANO", "@REFNO", RefNo)
            Text = "Ürün Fişi - " & RefNo
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_Click(sender As Object, e As EventArgs) Handles btnKapat.Click
        Close()
    End Sub
End Class
