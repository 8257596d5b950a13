Imports System.Data.SqlClient
Imports System.Collections.Generic

''' <summary>
''' Turns the given documents into one invoice of the given type on the caller's connection and
''' company database; saving does what FrmFatura's save does.
''' </summary>
Public Class FrmFaturalastirma
    Inherits FrmFatura

    Public Enum FatModul
        Irsaliye = 1
    End Enum

    Public Sub New(Belgeler As List(Of Integer), _Baglan As SqlConnection, Modul As FatModul, SirketName As String, FisTipNo As Integer)
        MyBase.New()
        Text = "Faturalaştırma"
        btnKaydet.Text = "Faturalaştır"
        Baglan = _Baglan
        Sirket = SirketName
        IrsaliyeToFatura(Belgeler, FisTipNo)
    End Sub
End Class
