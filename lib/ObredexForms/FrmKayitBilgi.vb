Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>Who created and who last changed a document, and when.</summary>
Public Class FrmKayitBilgi
    Inherits Form

    Private ReadOnly Panel As New TableLayoutPanel
    Private ReadOnly Bilgi As Dictionary(Of String, TextBox)
    Private WithEvents btnKapat As New Button With {.Text = "Kapat", .AutoSize = True}

    Public Sub New(Modul As Moduller, RefNo As Object, Kod As String)
        Text = "Kayıt Bilgisi"
        Bilgi = Alanlar(Panel, "REFNO|Ref No", "KAYKUL|Kaydeden", "KAYTAR|Kayıt Tarihi", "DEGKUL|Değiştiren", "DEGTAR|Değişiklik Tarihi")
        For Each t In Bilgi.Values : t.ReadOnly = True : Next
        Yerlestir(Me, Panel, Nothing, btnKapat)
        Size = New Drawing.Size(520, 260)
        Try
            Dim dt As DataTable = Tablo("SELECT IRSFISREFNO AS REFNO, IRSFISKAYKUL AS KAYKUL, IRSFISKAYTAR AS KAYTAR, IRSFISDEGKUL AS DEGKUL, IRSFISDEGTAR AS DEGTAR " &
                                        "FROM IRSFIS WHERE IRSFISREFNO=@REFNO", "@REFNO", CInt(RefNo))
            If dt.Rows.Count = 0 Then
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            Else
                Goster(Bilgi, dt.Rows(0))
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_Click(sender As Object, e As EventArgs) Handles btnKapat.Click
        Close()
    End Sub
End Class
