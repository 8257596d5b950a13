Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>
''' One customer's statement: the movements of CARHAR in date order with a running balance
''' (debit minus credit) and the totals below.
''' </summary>
Public Class FrmRprCarEkstre
    Inherits Form

    Private ReadOnly Panel As New TableLayoutPanel
    Private ReadOnly Baslik As Dictionary(Of String, TextBox)
    Private ReadOnly Grid As New DataGridView
    Private WithEvents btnKapat As New Button With {.Text = "Kapat", .AutoSize = True}

    Public Sub New()
        Text = "Cari Ekstre"
        Baslik = Alanlar(Panel, "CARKOD|Cari Kodu", "CARUNVAN|Ünvan", "BORC|Toplam Borç", "ALACAK|Toplam Alacak", "BAKIYE|Bakiye")
        For Each t In Baslik.Values : t.ReadOnly = True : Next
        Yerlestir(Me, Panel, Grid, btnKapat)
    End Sub

    ''' <summary>Empties the report before a customer is set.</summary>
    Public Sub Yeni()
        Goster(Baslik, Nothing)
        Grid.DataSource = Nothing
    End Sub

    Public Sub TekCariGetir(CarKod As String)
        Try
            Yeni()
            Dim kart As DataTable = Tablo("SELECT CARKOD, CARUNVAN FROM CARKART WHERE CARKOD=@CARKOD", "@CARKOD", CarKod)
            If kart.Rows.Count > 0 Then Goster(Baslik, kart.Rows(0))
            Dim dt As DataTable = Tablo("SELECT CARHARTARIH AS Tarih, CARHAREVRAKNO AS EvrakNo, CARHARACIKLAMA AS Aciklama, " &
                "CARHARBORC AS Borc, CARHARALACAK AS Alacak FROM CARHAR WHERE CARHARCARKOD=@CARKOD ORDER BY CARHARTARIH, CARHARREFNO", "@CARKOD", CarKod)
            dt.Columns.Add("Bakiye", GetType(Decimal))
            Dim borc, alacak As Decimal
            For Each r As DataRow In dt.Rows
                borc += CDec(If(IsDBNull(r("Borc")), 0, r("Borc")))
                alacak += CDec(If(IsDBNull(r("Alacak")), 0, r("Alacak")))
                r("Bakiye") = borc - alacak
            Next
            Grid.DataSource = dt
            Baslik("CARKOD").Text = CarKod
            Baslik("BORC").Text = borc.ToString("N2")
            Baslik("ALACAK").Text = alacak.ToString("N2")
            Baslik("BAKIYE").Text = (borc - alacak).ToString("N2")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_Click(sender As Object, e As EventArgs) Handles btnKapat.Click
        Close()
    End Sub
End Class
