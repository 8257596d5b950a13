Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>
''' One customer's statement: the movements of CARHAR in date order with a running balance
''' (debit minus credit) and the totals below.
''' </summary>
Public Class FrmRprCarEkstre
    Inherits KartFormu

    Public Sub New()
        ' True with a grid shows the movements below the fields; BORC, ALACAK and BAKIYE are
        ' totals computed here, not CARKART columns.
        MyBase.New("Cari Ekstre", True, New DataGridView, "CARKOD|Cari Kodu", "CARUNVAN|Ünvan", "BORC|Toplam Borç", "ALACAK|Toplam Alacak", "BAKIYE|Bakiye")
    End Sub

    ''' <summary>Empties the report before a customer is set.</summary>
    Public Sub Yeni()
        Goster(Kart, Nothing)
        Grid.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Empties the report first, so a failed or partial load never leaves the previous customer's
    ''' figures.
    ''' </summary>
    Public Sub TekCariGetir(CarKod As String)
        Try
            Yeni()
            Dim cari As DataTable = Tablo("SELECT CARKOD, CARUNVAN FROM CARKART WHERE CARKOD=@CARKOD", "@CARKOD", CarKod)
            ' A missing card leaves the title empty, but the movements and the code are still
            ' shown.
            If cari.Rows.Count > 0 Then Goster(Kart, cari.Rows(0))
            ' Ordering by date and then by ref number keeps movements on the same day in entry
            ' order for the running balance.
            Dim dt As DataTable = Tablo("SELECT CARHARTARIH AS Tarih, CARHAREVRAKNO AS EvrakNo, CARHARACIKLAMA AS Aciklama, " &
                "CARHARBORC AS Borc, CARHARALACAK AS Alacak FROM CARHAR WHERE CARHARCARKOD=@CARKOD ORDER BY CARHARTARIH, CARHARREFNO", "@CARKOD", CarKod)
            dt.Columns.Add("Bakiye", GetType(Decimal))
            Dim borc, alacak As Decimal
            For Each r As DataRow In dt.Rows
                ' NULL amounts count as 0. With debit 100 / credit 30 and then credit 50, the rows
                ' show a balance of 70 and then 20, and the totals are 100, 80 and 20.
                borc += CDec(If(IsDBNull(r("Borc")), 0, r("Borc")))
                alacak += CDec(If(IsDBNull(r("Alacak")), 0, r("Alacak")))
                r("Bakiye") = borc - alacak
            Next
            Grid.DataSource = dt
            Kart("CARKOD").Text = CarKod
            Kart("BORC").Text = borc.ToString("N2")
            Kart("ALACAK").Text = alacak.ToString("N2")
            Kart("BAKIYE").Text = (borc - alacak).ToString("N2")
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
