Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace Obredex.Yetki
    ''' <summary>
    ''' The user's rights, read from MASTERDB..YETKI for the user's right code (KULYETKIKOD). A
    ''' right is granted when its row has YETKIIZIN = 1; a missing row refuses it.
    ''' </summary>
    Public Class Controls
        Private ReadOnly YetkiKod As String
        Private ReadOnly Command As SqlCommand

        Public Sub New(YetkiKod As String, Command As SqlCommand)
            Me.YetkiKod = If(YetkiKod, "")
            Me.Command = Command
        End Sub

        ''' <summary>Delivery note rights: Yetki.Irsaliye(Irsaliye.Ekle, True).</summary>
        Public ReadOnly Property Irsaliye As Global.ObredexCommon.Obredex.Yetki.Irsaliye
            Get
                Return New Global.ObredexCommon.Obredex.Yetki.Irsaliye(Me)
            End Get
        End Property

        ''' <summary>Customer rights: Yetki.Cari(Cari.RaporluEkstre, True).</summary>
        Public ReadOnly Property Cari As Global.ObredexCommon.Obredex.Yetki.Cari
            Get
                Return New Global.ObredexCommon.Obredex.Yetki.Cari(Me)
            End Get
        End Property

        ''' <summary>Whether right number No of the module is granted; when it is not and Mesaj is set, says so.</summary>
        Public Function Kontrol(Modul As Enums.Moduller, No As Integer, Mesaj As Boolean) As Boolean
            Dim izin As Boolean = False
            Using con As New SqlConnection(Command.Connection.ConnectionString)
                con.Open()
                Dim cmd As New SqlCommand("SELECT YETKIIZIN FROM " & Islemler.MasterName & "..YETKI WHERE YETKIKOD=@KOD AND YETKIMODUL=@MODUL AND YETKINO=@NO", con)
                cmd.Parameters.AddWithValue("@KOD", YetkiKod)
                cmd.Parameters.AddWithValue("@MODUL", CInt(Modul))
                cmd.Parameters.AddWithValue("@NO", No)
                Dim sonuc = cmd.ExecuteScalar()
                izin = sonuc IsNot Nothing AndAlso Not IsDBNull(sonuc) AndAlso CBool(sonuc)
            End Using
            If Not izin AndAlso Mesaj Then
                Dim Msg As New Editors.Messages(Islemler.ApplicationName)
                Msg.Mesaj("Bu İşlem İçin Yetkiniz Bulunmamaktadır ...", True)
            End If
            Return izin
        End Function
    End Class

    ''' <summary>The rights of one module: an instance checks right number No: Yetki.Irsaliye(No, Mesaj).</summary>
    Public MustInherit Class ModulYetki
        Private ReadOnly Yetki As Controls
        Private ReadOnly Modul As Enums.Moduller

        Friend Sub New(Yetki As Controls, Modul As Enums.Moduller)
            Me.Yetki = Yetki
            Me.Modul = Modul
        End Sub

        Default Public ReadOnly Property Item(No As Integer, Mesaj As Boolean) As Boolean
            Get
                Return Yetki.Kontrol(Modul, No, Mesaj)
            End Get
        End Property
    End Class

    ''' <summary>Right numbers of the delivery note module; an instance checks them: Yetki.Irsaliye(No, Mesaj).</summary>
    Public Class Irsaliye
        Inherits ModulYetki
        Public Const Listeleme As Integer = 1
        Public Const Ekle As Integer = 2
        Public Const Duzelt As Integer = 3
        Public Const Iptal As Integer = 4
        Public Const Yazdirma As Integer = 5
        Public Const GeciciKayit As Integer = 6
        Public Const Olusturma As Integer = 7
        Public Const Faturaya As Integer = 8
        Public Const TopluFatura As Integer = 9
        Public Const UretilmisEFaturayıGoster As Integer = 10
        Public Const Miktar As Integer = 11
        Public Const Fiyat As Integer = 12
        Public Const Liste_Acilsin_Mi As Integer = 13

        Friend Sub New(Yetki As Controls)
            MyBase.New(Yetki, Enums.Moduller.Irsaliye)
        End Sub
    End Class

    ''' <summary>Right numbers of the customer module; an instance checks them: Yetki.Cari(No, Mesaj).</summary>
    Public Class Cari
        Inherits ModulYetki
        Public Const CariTicari As Integer = 1
        Public Const RaporluEkstre As Integer = 2

        Friend Sub New(Yetki As Controls)
            MyBase.New(Yetki, Enums.Moduller.Cari)
        End Sub
    End Class

    ''' <summary>The delivery note form's own names for its right numbers.</summary>
    Public Module IrsaliyeYetkiNo
        Public Const m_Ekle As Integer = Irsaliye.Ekle
        Public Const m_Iptal As Integer = Irsaliye.Iptal
        Public Const m_Yazdirma As Integer = Irsaliye.Yazdirma
        Public Const m_GeciciKayit As Integer = Irsaliye.GeciciKayit
    End Module
End Namespace
