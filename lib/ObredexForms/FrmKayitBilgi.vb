Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>Who created and who last changed a document, and when.</summary>
Public Class FrmKayitBilgi
    Inherits Ortak.KartFormu

    Public Sub New(Modul As Moduller, RefNo As Object, Kod As String)
        MyBase.New("Kayıt Bilgisi", True, Nothing, "REFNO|Ref No", "KAYKUL|Kaydeden", "KAYTAR|Kayıt Tarihi", "DEGKUL|Değiştiren", "DEGTAR|Değişiklik Tarihi")
        Size = New Drawing.Size(520, 260)
        Try
            ' The aliases give the IRSFIS columns the card's field names, so Goster can match
            ' them; RefNo arrives as Object and is converted with CInt.
            Dim dt As DataTable = Tablo("SELECT IRSFISREFNO AS REFNO, IRSFISKAYKUL AS KAYKUL, IRSFISKAYTAR AS KAYTAR, IRSFISDEGKUL AS DEGKUL, IRSFISDEGTAR AS DEGTAR " &
                                        "FROM IRSFIS WHERE IRSFISREFNO=@REFNO", "@REFNO", CInt(RefNo))
            ' With no row, the fields stay empty and only the message appears.
            If dt.Rows.Count = 0 Then
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
            Else
                Goster(Kart, dt.Rows(0))
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
