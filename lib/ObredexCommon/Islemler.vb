Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' The session of the running program: the start fills it from the settings and the database,
''' and every form reads it.
''' </summary>
Public Class Islemler
    Public Shared Command As SqlCommand
    Public Shared SirketName As String = ""
    Public Shared MasterName As String = ""
    Public Shared KulKod As String = ""
    Public Shared KulInfo As New KullaniciBilgi
    Public Shared KulSevNo As Integer
    Public Shared Config As New List(Of Ayarlar)
    Public Shared HaneBoy As New HaneBoyBilgi
    Public Shared LayoutPath As String = ""
    Public Shared ApplicationName As String = ""
    Public Shared Uygulama As Obredex.Enums.Uygulama
    Public Shared Ozellikler As New OzellikBilgi
    Public Shared DtPlasiyerler As New DataTable

    ''' <summary>The user's row of the master database.</summary>
    Public Class KullaniciBilgi
        Public KULKOD As String = ""
        Public KULYETKIKOD As String = ""
        Public KULKISITKOD As String = ""
    End Class

    ''' <summary>Which modules of the company are in use.</summary>
    Public Class Ayarlar
        Public MdlFatura As Boolean
        Public MdlCari As Boolean
        Public MdlUrun As Boolean
        Public MdlHizmet As Boolean
    End Class

    ''' <summary>Decimal places of quantities, prices and amounts.</summary>
    Public Class HaneBoyBilgi
        Public Miktar As Integer = 2
        Public Fiyat As Integer = 2
        Public Tutar As Integer = 2
        Public DovizTutar As Integer = 2
        Public DovizFiyat As Integer = 2
        Public DovizKur As Integer = 4
    End Class

    Public Class OzellikBilgi
        Public IsyeriKodu As String = ""
    End Class
End Class
