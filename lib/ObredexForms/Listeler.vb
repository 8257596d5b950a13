Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>Salespersons; also used for the prepared / checked / approved by codes.</summary>
Public Class FrmListSatici
    Inherits ListeFormu(Of SaticiBilgi)
    Public Sub New()
        MyBase.New("Satıcı Listesi", "SELECT SATPLSKOD AS SATKOD, SATPLSUNVAN AS SATADI FROM SATPLS WHERE 1=1", {"SATPLSKOD", "SATPLSUNVAN"}, "SATPLSKOD", {"Satıcı Kodu", "Adı"})
    End Sub
End Class
Public Class SaticiBilgi
    Public SatKod, SatAdi As String
End Class

''' <summary>Cost centres.</summary>
Public Class FrmListMasMer
    Inherits ListeFormu(Of MasMerBilgi)
    Public Sub New()
        MyBase.New("Masraf Merkezi Listesi", "SELECT MASMERKOD, MASMERADI FROM MASMER WHERE 1=1", {"MASMERKOD", "MASMERADI"}, "MASMERKOD", {"Masraf Merkezi Kodu", "Adı"})
    End Sub
End Class
Public Class MasMerBilgi
    Public MasMerKod, MasMerAdi As String
End Class

''' <summary>Workplaces.</summary>
Public Class FrmListIsyeri
    Inherits ListeFormu(Of IsyeriBilgi)
    ''' <summary>
    ''' With dialog False, Sec adds the picked row to Result but leaves the form open.
    ''' </summary>
    Public Sub New(dialog As Boolean)
        MyBase.New("İşyeri Listesi", "SELECT ISYKOD, ISYADI FROM ISYERI WHERE 1=1", {"ISYKOD", "ISYADI"}, "ISYKOD", {"İşyeri Kodu", "Adı"}, dialog)
    End Sub
End Class
Public Class IsyeriBilgi
    Public ISYKOD, ISYADI As String
End Class

''' <summary>Withholding codes of one kind.</summary>
Public Class FrmListTevkifat
    Inherits ListeFormu(Of TevkifatBilgi)
    Public Enum Tip
        Tevkifat = 1
    End Enum
    Public Sub New(tur As Tip)
        ' TEVORAN is shown but not searched. Because TevOran is a String, Sec stores the rate as
        ' trimmed text.
        MyBase.New("Tevkifat Listesi", "SELECT TEVKOD, TEVADI, TEVORAN FROM TEVKIFAT WHERE TEVTIP=@TIP", {"TEVKOD", "TEVADI"}, "TEVKOD", {"Kod", "Açıklama", "Oran"})
        ' Listele adds the entries of Parametreler to the command on every new query, so the kind
        ' filter survives each search.
        Parametreler("@TIP") = CInt(tur)
    End Sub
End Class
Public Class TevkifatBilgi
    Public TevKod, TevAdi, TevOran As String
End Class

''' <summary>The prices of one item, with their price list names.</summary>
Public Class FrmListStkFiyat
    Inherits ListeFormu(Of StkFiyatBilgi)
    Public Sub New(stkKod As String)
        ' Only StkFiyNo and StkFtFiyAdi have matching fields, so the type, amount and currency
        ' columns are only shown. The price number reaches StkFiyNo as text.
        MyBase.New("Fiyat Listesi", "SELECT STKFIYNO, STKFTFIYADI, STKFTFIYACK, STKFTFIYTIPI, STKFIYTUTAR, STKFIYDOVKOD FROM STKFIYAT INNER JOIN STKFIYTIP ON STKFIYNO=STKFTFIYNO WHERE STKFIYSTKKOD=@STKKOD", {"STKFTFIYADI", "STKFTFIYACK"}, "STKFIYNO", {"Fiyat No", "Fiyat Adı", "Açıklama", "Tipi", "Fiyat", "Döviz"})
        Parametreler("@STKKOD") = stkKod
    End Sub
End Class
Public Class StkFiyatBilgi
    Public StkFiyNo, StkFtFiyAdi As String
End Class

''' <summary>Special codes of a number (1-3 of the header, 9 of the lines) in a module.</summary>
Public Class FrmListOzkod
    Inherits ListeFormu(Of OzkodBilgi)
    Public Sub New(no As Integer, modul As Moduller)
        MyBase.New("Özel Kod Listesi", "SELECT OZKOD, OZKACIKLAMA FROM OZKOD WHERE OZKNO=@NO AND OZKMODUL=@MODUL", {"OZKOD", "OZKACIKLAMA"}, "OZKOD", {"Özel Kod", "Açıklama"})
        Parametreler("@NO") = no
        Parametreler("@MODUL") = CInt(modul)
    End Sub
End Class
Public Class OzkodBilgi
    Public OzKod, OzkAciklama As String
End Class

''' <summary>VAT rates of the master database.</summary>
Public Class FrmListKDV
    Inherits ListeFormu(Of KdvBilgi)
    Public Sub New()
        ' The rate table is read from the master database through a database..table name. The
        ' search expression casts the rate to text, so typing 18 matches rates whose text contains
        ' 18. The alias KDVORAN feeds KdvOran.
        MyBase.New("KDV Oranları", "SELECT KDVKISNO, KDVKISORAN AS KDVORAN FROM " & Islemler.MasterName & "..KDVKISIM WHERE 1=1", {"CAST(KDVKISORAN AS VARCHAR)"}, "KDVKISNO", {"No", "KDV Oranı"})
    End Sub
End Class
Public Class KdvBilgi
    ''' <summary>
    ''' Sec converts with ChangeType. A NULL rate is skipped, so KdvOran stays 0.
    ''' </summary>
    Public KdvOran As Decimal
End Class

''' <summary>Currency codes.</summary>
Public Class FrmListDovizKod
    Inherits ListeFormu(Of DovizKodBilgi)
    Public Sub New()
        MyBase.New("Döviz Kodları", "SELECT DOVKOD, DOVADI FROM DOVIZKOD WHERE 1=1", {"DOVKOD", "DOVADI"}, "DOVKOD", {"Döviz Kodu", "Adı"})
    End Sub
End Class
Public Class DovizKodBilgi
    Public DovKod, DovAdi As String
End Class

''' <summary>Kinds of exchange rate (buying, selling, effective ...).</summary>
Public Class FrmListDovizTur
    Inherits ListeFormu(Of DovizTurBilgi)
    Public Sub New()
        MyBase.New("Döviz Türleri", "SELECT DOVTURKOD, DOVTURADI FROM DOVIZTUR WHERE 1=1", {"DOVTURKOD", "DOVTURADI"}, "DOVTURKOD", {"Döviz Türü", "Adı"})
    End Sub
End Class
Public Class DovizTurBilgi
    Public DovTurKod, DovTurAdi As String
End Class

''' <summary>
''' The exchange rates recorded up to the given day, newest first: each DOVKUR row as its buying
''' (kind 1) and its selling (kind 2) rate.
''' </summary>
Public Class FrmListDovKurGecmis
    Inherits ListeFormu(Of DovKurBilgi)
    Public Sub New(tarih As Date)
        ' The inner UNION ALL gives each DOVKUR row twice: as kind '1' with the buying rate and as
        ' kind '2' with the selling rate. Wrapping it as K lets the appended search, the WHERE 1=1
        ' and the ORDER BY use the aliases DOVTAR, DOVKOD and DOVTUR.
        MyBase.New("Döviz Kuru Geçmişi", "SELECT * FROM (SELECT DOVKURTAR AS DOVTAR, DOVKURKOD AS DOVKOD, '1' AS DOVTUR, DOVKURALIS AS DOVKUR FROM DOVKUR WHERE DOVKURTAR < @TARIH UNION ALL SELECT DOVKURTAR, DOVKURKOD, '2', DOVKURSATIS FROM DOVKUR WHERE DOVKURTAR < @TARIH) K WHERE 1=1",
                   {"DOVKOD"}, "DOVTAR DESC, DOVKOD, DOVTUR", {"Tarih", "Döviz Kodu", "Kur Türü", "Kur"})
        ' With "<", the next midnight as the bound takes in every hour of the given day. A day D
        ' at 14:30 becomes D+1 at 00:00, so a rate from D at 23:59 is listed and one from D+1 is
        ' not.
        Parametreler("@TARIH") = tarih.Date.AddDays(1)
    End Sub
End Class
Public Class DovKurBilgi
    Public DovTar As Date
    ''' <summary>
    ''' DovTur receives the text '1' (buying) or '2' (selling).
    ''' </summary>
    Public DovKod, DovTur As String
    Public DovKur As Decimal
End Class

''' <summary>Carriers of the e-delivery note.</summary>
Public Class FrmListTasiyici
    Inherits ListeFormu(Of TasiyiciBilgi)
    Public Sub New(dialog As Boolean)
        ' TASEKCHAR1 is captioned as the vehicle plate and is copied into TasEkChar1.
        MyBase.New("Taşıyıcı Listesi", "SELECT TASKOD, TASUNVAN, TASVERHESNO, TASTCKIMLIKNO, TASEKCHAR1 FROM TASIYICI WHERE 1=1", {"TASKOD", "TASUNVAN"}, "TASKOD", {"Kod", "Ünvan", "Vergi No", "T.C. Kimlik No", "Araç Plaka"}, dialog)
    End Sub
End Class
Public Class TasiyiciBilgi
    Public TasKod, TasUnvan, TasVerHesNo, TasTcKimlikNo, TasEkChar1 As String
End Class

''' <summary>Drivers.</summary>
Public Class FrmListSurucu
    Inherits ListeFormu(Of SurucuBilgi)
    Public Sub New(dialog As Boolean)
        ' The three searched columns are joined with spaces, so typing a first name, a space and
        ' the surname finds the driver.
        MyBase.New("Sürücü Listesi", "SELECT SURUCUKOD, SURUCUADI, SURUCUSOYADI, SURUCUKIMLIKNO, SURUCUARACPLAKA FROM SURUCU WHERE 1=1", {"SURUCUKOD", "SURUCUADI", "SURUCUSOYADI"}, "SURUCUKOD", {"Kod", "Adı", "Soyadı", "T.C. Kimlik No", "Araç Plaka"}, dialog)
    End Sub
End Class
Public Class SurucuBilgi
    ''' <summary>
    ''' Surucukod differs in case from SURUCUKOD but is still filled, because the column lookup
    ''' ignores case.
    ''' </summary>
    Public Surucukod, SurucuAdi, SurucuSoyadi, SurucuKimlikNo, SurucuAracPlaka As String
End Class

''' <summary>Vehicle plates.</summary>
Public Class FrmListAracPlaka
    Inherits ListeFormu(Of AracBilgi)
    Public Sub New(dialog As Boolean)
        MyBase.New("Araç Listesi", "SELECT ARACPLAKA, ARACACIKLAMA FROM ARACPLAKA WHERE 1=1", {"ARACPLAKA", "ARACACIKLAMA"}, "ARACPLAKA", {"Plaka", "Açıklama"}, dialog)
    End Sub
End Class
Public Class AracBilgi
    Public AracPlaka, AracAciklama As String
End Class
