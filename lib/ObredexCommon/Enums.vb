Namespace Obredex.Enums
    Public Enum Uygulama
        Eta_Plus = 1
    End Enum

    ''' <summary>Module numbers as the tables store them (BASMODUL, SABITMODUL, ACIKMODUL, the source of a note). VB reads İrsaliye as Irsaliye.</summary>
    Public Enum Moduller
        Stok = 1
        Cari = 2
        Fatura = 3
        Muhasebe = 4
        Irsaliye = 6
        TICARI_IRSALIYE = 6
        Siparis = 17
        Kasa = 38
        Banka = 39
    End Enum
End Namespace

Namespace Obredex.Enums.Eta
    ''' <summary>Direction of a slip: 1 incoming (purchase), 2 outgoing (sale); 0 means either.</summary>
    Public Enum Gcflag
        Giris = 1
        Cikis = 2
    End Enum

    ''' <summary>What the code of a line is (IRSHARKODTIP).</summary>
    Public Enum KodTipi
        Stok = 1
        Hizmet = 2
        Aciklama = 3
    End Enum

    ''' <summary>Kinds of stock details (STKDETTIP).</summary>
    Public Enum StokDetayTip
        OzelDetay = 1
        ÖzdeşÜrün = 1
        BenzerUrunlerDetayi = 2
        BenzerÜrün = 2
    End Enum
End Namespace

Namespace Obredex.Enums.Design
    ''' <summary>Documents that have print designs (Design.Moduller where Obredex.Enums is imported).</summary>
    Public Enum Moduller
        STOK_FISI = 1
        TICARI_FATURA = 3
        TICARI_IRSALIYE = 6
    End Enum
End Namespace
