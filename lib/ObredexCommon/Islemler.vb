Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' The session of the running program: the start fills it from the settings and the database,
''' and every form reads it (a module, so Imports ObredexCommon reaches its members by name).
''' </summary>
Public Module Islemler
    Public Command As SqlCommand
    Public SirketName As String = ""
    Public MasterName As String = ""
    Public KulKod As String = ""
    Public KulInfo As New KullaniciBilgi
    Public KulSevNo As Integer
    Public Config As New List(Of Ayarlar)
    Public HaneBoy As New HaneBoyBilgi
    Public LayoutPath As String = ""
    Public ApplicationName As String = ""
    Public Uygulama As Obredex.Enums.Uygulama
    Public Ozellikler As New OzellikBilgi
    Public DtPlasiyerler As New DataTable

    ''' <summary>The messages of the application.</summary>
    Public ReadOnly Property Msg As Obredex.Editors.Messages
        Get
            Return New Obredex.Editors.Messages(ApplicationName)
        End Get
    End Property

    ''' <summary>The customer restriction of the user (KULKISITKOD): Sorgu on CARKART, ExistsSorgu for another table's customer column.</summary>
    Public ReadOnly Property CariKisit As Obredex.Kisit.Controls
        Get
            Return New Obredex.Kisit.Controls(KulInfo.KULKISITKOD, Command)
        End Get
    End Property

    ''' <summary>
    ''' Opens the session: Command on a new connection, the user's row (MASTERDB..KULLANICI), the
    ''' company's modules and decimal places (MASTERDB..SIRKETLER), the salespersons and the
    ''' parameters. Throws when the user is unknown.
    ''' </summary>
    Public Sub Baglan(ConnectionString As String, SirketName As String, MasterName As String, KulKod As String, LayoutPath As String, ApplicationName As String)
        Islemler.SirketName = SirketName
        Islemler.MasterName = MasterName
        Islemler.KulKod = KulKod
        Islemler.LayoutPath = LayoutPath
        Islemler.ApplicationName = ApplicationName
        Command = New SqlCommand With {.Connection = New SqlConnection(ConnectionString)}
        Using con As New SqlConnection(ConnectionString)
            con.Open()
            Dim cmd As New SqlCommand("SELECT KULKOD, KULYETKIKOD, KULKISITKOD, KULSEVNO, KULISYKOD FROM " & MasterName & "..KULLANICI WHERE KULKOD=@KULKOD", con)
            cmd.Parameters.AddWithValue("@KULKOD", KulKod)
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Throw New Exception(KulKod & " Kodlu Kullanıcı Bulunamadı ...")
                KulInfo = New KullaniciBilgi With {.KULKOD = dr("KULKOD").ToString().Trim(), .KULYETKIKOD = dr("KULYETKIKOD").ToString().Trim(), .KULKISITKOD = dr("KULKISITKOD").ToString().Trim()}
                KulSevNo = CInt(dr("KULSEVNO"))
                Ozellikler = New OzellikBilgi With {.IsyeriKodu = dr("KULISYKOD").ToString().Trim()}
            End Using
            cmd = New SqlCommand("SELECT * FROM " & MasterName & "..SIRKETLER WHERE SIRKOD=@SIRKOD", con)
            cmd.Parameters.AddWithValue("@SIRKOD", SirketName)
            Config = New List(Of Ayarlar)
            HaneBoy = New HaneBoyBilgi
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Throw New Exception(SirketName & " Kodlu Şirket Bulunamadı ...")
                Config.Add(New Ayarlar With {.MdlFatura = CBool(dr("SIRMDLFATURA")), .MdlCari = CBool(dr("SIRMDLCARI")), .MdlUrun = CBool(dr("SIRMDLURUN")), .MdlHizmet = CBool(dr("SIRMDLHIZMET"))})
                HaneBoy = New HaneBoyBilgi With {.Miktar = CInt(dr("SIRHANEMIKTAR")), .Fiyat = CInt(dr("SIRHANEFIYAT")), .Tutar = CInt(dr("SIRHANETUTAR")),
                    .DovizTutar = CInt(dr("SIRHANEDOVTUTAR")), .DovizFiyat = CInt(dr("SIRHANEDOVFIYAT")), .DovizKur = CInt(dr("SIRHANEDOVKUR"))}
            End Using
            DtPlasiyerler = New DataTable
            Dim da As New SqlDataAdapter("SELECT SATPLSKOD, SATPLSUNVAN FROM " & SirketName & "..SATPLS ORDER BY SATPLSKOD", con)
            da.Fill(DtPlasiyerler)
        End Using
        Obredex.Params.ParamList.Yukle(Command)
    End Sub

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
End Module
