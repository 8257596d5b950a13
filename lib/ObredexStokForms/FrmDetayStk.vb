Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The item's card values and its stock per warehouse: entries, exits and what remains in STKHAR.</summary>
Public Class FrmDetayStk
    Inherits KartFormu

    Public Sub New(StkKod As String)
        ' Read-only mode, so there is no Kaydet button. GIRIS, CIKIS and KALAN are not STKKART
        ' columns, so Goster blanks them and they are set below.
        MyBase.New("Ürün Detayı - " & StkKod, True, New DataGridView, "STKKOD|Ürün Kodu", "STKCINSI|Ürün Adı", "STKBIRIM|Birim", "STKGENKDVNO|KDV No", "GIRIS|Toplam Giriş", "CIKIS|Toplam Çıkış", "KALAN|Kalan")
        Try
            Dim dt As DataTable = Tablo("SELECT * FROM STKKART WHERE STKKOD=@STKKOD", "@STKKOD", StkKod)
            Goster(Kart, If(dt.Rows.Count > 0, dt.Rows(0), Nothing))
            ' Only uncancelled moves count. Flag 1 adds to Giris, flag 2 to Cikis. In Kalan, every
            ' flag other than 1 subtracts.
            Dim bak As DataTable = Tablo("SELECT STKHARDEPOKOD AS Depo, SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR ELSE 0 END) AS Giris, " &
                "SUM(CASE WHEN STKHARGCFLAG=2 THEN STKHARMIKTAR ELSE 0 END) AS Cikis, SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR ELSE -STKHARMIKTAR END) AS Kalan " &
                "FROM STKHAR WHERE STKHARSTKKOD=@STKKOD AND STKHARIPTALFLAG=0 GROUP BY STKHARDEPOKOD ORDER BY STKHARDEPOKOD", "@STKKOD", StkKod)
            Grid.DataSource = bak
            ' The card totals add up the per-warehouse rows. For example, 10 in and 4 out in A
            ' plus 5 in in B gives 15, 4 and 11.
            Dim giris, cikis As Decimal
            For Each r As DataRow In bak.Rows
                giris += CDec(r("Giris")) : cikis += CDec(r("Cikis"))
            Next
            Kart("GIRIS").Text = giris.ToString("N2")
            Kart("CIKIS").Text = cikis.ToString("N2")
            Kart("KALAN").Text = (giris - cikis).ToString("N2")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
