Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>
''' The item card: code, name, unit, VAT number (KDVKISIM) of STKKART, its barcodes (STKBARKOD,
''' separated by commas) and its prices per price type (STKFIYTIP / STKFIYAT).
''' </summary>
Public Class FrmStkKart
    Inherits KartFormu

    ''' <summary>
    ''' Decides between INSERT and UPDATE in btnKaydet_Click. It is set False after a card is loaded
    ''' or saved.
    ''' </summary>
    Private Yeni As Boolean = True

    Public Sub New()
        MyBase.New("Ürün Kartı", False, New DataGridView, "STKKOD|Ürün Kodu", "STKCINSI|Ürün Adı", "STKBIRIM|Birim", "STKGENKDVNO|KDV No", "BARKOD|Barkodlar (virgülle)")
        ' Yerlestir made the grid read-only. Editing is opened again here and then limited to
        ' Tutar in FiyatGetir.
        Grid.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Clears the boxes, proposes KDV number 0, unlocks the code box and reloads the price grid for
    ''' entry.
    ''' </summary>
    Public Sub Yeni_stok()
        Yeni = True
        Goster(Kart, Nothing)
        Kart("STKGENKDVNO").Text = "0"
        Kart("STKKOD").ReadOnly = False
        FiyatGetir("")
        Text = "Ürün Kartı - Yeni"
    End Sub

    Public Sub Eski_stok(StkKod As String)
        Try
            Dim dt As DataTable = Tablo("SELECT * FROM STKKART WHERE STKKOD=@STKKOD", "@STKKOD", StkKod)
            ' A missing code shows a message and falls back to an empty new card, so the code
            ' typed in the box is cleared as well.
            If dt.Rows.Count = 0 Then
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
                Yeni_stok()
                Exit Sub
            End If
            Yeni = False
            Goster(Kart, dt.Rows(0))
            Kart("STKKOD").ReadOnly = True
            Dim bar As New List(Of String)
            ' The barcodes are joined with ", ", and saving splits them on commas and trims each
            ' one, so the text goes back unchanged.
            For Each r As DataRow In Tablo("SELECT STKBARKOD FROM STKBARKOD WHERE STKBARSTKKOD=@STKKOD", "@STKKOD", StkKod).Rows
                bar.Add(r(0).ToString.Trim)
            Next
            Kart("BARKOD").Text = String.Join(", ", bar)
            FiyatGetir(StkKod)
            Text = "Ürün Kartı - " & StkKod
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FiyatGetir(StkKod As String)
        ' The LEFT JOIN lists every price type, showing 0 where the item has no price.
        Grid.DataSource = Tablo("SELECT T.STKFTFIYNO AS FiyatNo, T.STKFTFIYADI AS FiyatAdi, ISNULL(F.STKFIYTUTAR,0) AS Tutar " &
            "FROM STKFIYTIP T LEFT JOIN STKFIYAT F ON F.STKFIYNO=T.STKFTFIYNO AND F.STKFIYSTKKOD=@STKKOD ORDER BY T.STKFTFIYTIPI, T.STKFTFIYNO", "@STKKOD", StkKod)
        For Each c As DataGridViewColumn In Grid.Columns
            ' Only the amount column can be edited.
            c.ReadOnly = c.Name <> "Tutar"
        Next
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Dim kod As String = Kart("STKKOD").Text.Trim.ToUpper
        Dim kdv As Integer
        ' The code is upper-cased before checking and saving. The KDV number must parse as an
        ' integer: "18" passes, "%18" is refused.
        If kod = "" Or Kart("STKCINSI").Text.Trim = "" Or Not Integer.TryParse(Kart("STKGENKDVNO").Text.Trim, kdv) Then
            Msg.Mesaj("Lütfen Ürün Kodu, Adı ve KDV Numarasını Giriniz ...", True)
            Exit Sub
        End If
        ' Commits a cell still being edited, so that its amount is in the DataTable read below.
        Grid.EndEdit()
        ' p is reused by several statements. Parametre clears the command's parameters each time,
        ' and unused names in the SQL do no harm.
        Dim p() As Object = {"@STKKOD", kod, "@STKCINSI", Kart("STKCINSI").Text.Trim, "@STKBIRIM", Kart("STKBIRIM").Text.Trim, "@STKGENKDVNO", kdv}
        Using cn As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            cn.Open()
            Dim cmd As SqlCommand = cn.CreateCommand
            ' The card, barcode and price writes commit or roll back together on this one
            ' connection.
            cmd.Transaction = cn.BeginTransaction
            Try
                If Yeni Then
                    cmd.CommandText = "SELECT COUNT(*) FROM STKKART WHERE STKKOD=@STKKOD"
                    Parametre(cmd, p)
                    ' An existing code rolls back and stops. Leaving the Using block closes the
                    ' connection.
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        cmd.Transaction.Rollback()
                        Msg.Mesaj("Bu Ürün Kodu Kullanılıyor ...", True)
                        Exit Sub
                    End If
                    Calistir(cmd, "INSERT INTO STKKART (STKKOD, STKCINSI, STKBIRIM, STKGENKDVNO, STKCALFLAG, STKBRM2CAR, STKBRM2BOL) VALUES (@STKKOD, @STKCINSI, @STKBIRIM, @STKGENKDVNO, 1, 0, 0)", p)
                Else
                    Calistir(cmd, "UPDATE STKKART SET STKCINSI=@STKCINSI, STKBIRIM=@STKBIRIM, STKGENKDVNO=@STKGENKDVNO WHERE STKKOD=@STKKOD", p)
                End If
                ' Barcodes are replaced as a whole. Blank pieces, such as those from a trailing
                ' comma, are skipped.
                Calistir(cmd, "DELETE FROM STKBARKOD WHERE STKBARSTKKOD=@STKKOD", p)
                For Each b As String In Kart("BARKOD").Text.Split(","c)
                    If b.Trim <> "" Then Calistir(cmd, "INSERT INTO STKBARKOD (STKBARKOD, STKBARSTKKOD, STKBARFIYTIP) VALUES (@BARKOD, @STKKOD, '')", "@BARKOD", b.Trim.ToUpper, "@STKKOD", kod)
                Next
                ' Prices are replaced as a whole, and only non-zero amounts are stored, so setting
                ' an amount to 0 deletes that price. Each row takes the card's KDV number, zero
                ' discounts and empty currency fields.
                Calistir(cmd, "DELETE FROM STKFIYAT WHERE STKFIYSTKKOD=@STKKOD", p)
                For Each r As DataRow In CType(Grid.DataSource, DataTable).Rows
                    If Not IsDBNull(r("Tutar")) AndAlso CDec(r("Tutar")) <> 0 Then
                        Calistir(cmd, "INSERT INTO STKFIYAT (STKFIYSTKKOD, STKFIYNO, STKFIYTUTAR, STKFIYKDVNO, STKFIYISKYUZ1, STKFIYISKYUZ2, STKFIYISKYUZ3, STKFIYISKYUZ4, STKFIYISKYUZ5, STKFIYDOVKOD, STKFIYDOVTUR) " &
                            "VALUES (@STKKOD, @NO, @TUTAR, @KDV, 0, 0, 0, 0, 0, '', '')", "@STKKOD", kod, "@NO", r("FiyatNo"), "@TUTAR", CDec(r("Tutar")), "@KDV", kdv)
                    End If
                Next
                cmd.Transaction.Commit()
                ' After the first save, further Kaydet clicks update the card instead of inserting
                ' it.
                Yeni = False
                Kaydedildi("STKKOD", kod)
            Catch ex As Exception
                ' The rollback has its own Try, so an error from it cannot replace the error
                ' reported next.
                Try : cmd.Transaction.Rollback() : Catch : End Try
                Msg.Hata(ex)
            End Try
        End Using
    End Sub
End Class
