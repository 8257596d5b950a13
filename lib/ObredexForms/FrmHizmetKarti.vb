Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The service card of HIZMET: shows a service and saves changes to its name and unit.</summary>
Public Class FrmHizmetKarti
    Inherits Ortak.KartFormu

    Public Sub New()
        MyBase.New("Hizmet Kartı", False, Nothing, "HIZKOD|Hizmet Kodu", "HIZADI|Hizmet Adı", "HIZBIRIM|Birim")
        ' The code is the key of the UPDATE in btnKaydet_Click, so it is read-only here.
        Kart("HIZKOD").ReadOnly = True
    End Sub

    Public Sub eski_hizmet(HizKod As String)
        Try
            Dim dt As DataTable = Tablo("SELECT * FROM HIZMET WHERE HIZKOD=@HIZKOD", "@HIZKOD", HizKod)
            ' When the code is unknown, saving is switched off and Goster receives Nothing instead
            ' of a row.
            If dt.Rows.Count = 0 Then
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
                btnKaydet.Enabled = False
            End If
            Goster(Kart, If(dt.Rows.Count > 0, dt.Rows(0), Nothing))
            Text = "Hizmet Kartı - " & HizKod
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Try
            ' Each save opens its own connection, which the Using block closes.
            Using cn As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                cn.Open()
                ' Only name and unit are written. A code that matches no row updates nothing,
                ' without an error, and the saved message still follows.
                Calistir(cn.CreateCommand, "UPDATE HIZMET SET HIZADI=@HIZADI, HIZBIRIM=@HIZBIRIM WHERE HIZKOD=@HIZKOD",
                         "@HIZADI", Kart("HIZADI").Text.Trim, "@HIZBIRIM", Kart("HIZBIRIM").Text.Trim, "@HIZKOD", Kart("HIZKOD").Text.Trim)
            End Using
            Msg.Mesaj(Msg.Saved, False)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
