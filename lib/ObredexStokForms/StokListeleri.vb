Imports ObredexForms
Imports ObredexCommon.Obredex.Enums.Eta

''' <summary>Warehouses.</summary>
Public Class FrmListDepo
    Inherits ListeFormu(Of DepoBilgi)
    Public Sub New()
        MyBase.New("Depo Listesi", "SELECT DEPKOD, DEPADI FROM DEPO WHERE 1=1", {"DEPKOD", "DEPADI"}, "DEPKOD", {"Depo Kodu", "Depo Adı"})
    End Sub
End Class
Public Class DepoBilgi
    Public DepKod, DepAdi As String
End Class

''' <summary>Stock lots (PARTIKAYPROG 1) with their item.</summary>
Public Class FrmListParti
    Inherits ListeFormu(Of PartiBilgi)
    Public Sub New(dialog As Boolean)
        ' Only lots whose PARTIKAYPROG is the text '1' are listed. The LEFT JOIN keeps lots that
        ' have no matching stock card, and for those STKCINSI comes back null.
        MyBase.New("Parti Listesi", "SELECT PARTIKOD, PARTIKAYKOD, STKCINSI FROM PARTI LEFT JOIN STKKART ON STKKOD=PARTIKAYKOD WHERE PARTIKAYPROG='1'", {"PARTIKOD", "PARTIKAYKOD", "STKCINSI"}, "PARTIKOD", {"Parti No", "Stok Kodu", "Stok Adı"}, dialog)
    End Sub
End Class
Public Class PartiBilgi
    ''' <summary>
    ''' PartiKayKod holds the lot's item code, the value that is joined to STKKOD.
    ''' </summary>
    Public PartiKod, PartiKayKod As String
    ''' <summary>
    ''' Returns only the lot code, so a PartiBilgi converted to text appears as its code.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return PartiKod
    End Function
End Class

''' <summary>Stock cards.</summary>
Public Class FrmListStk
    Inherits ListeFormu(Of StkBilgi)
    Public Sub New(dialog As Boolean)
        ' WHERE 1=1 matches every row and leaves the query text ready for appended AND clauses.
        MyBase.New("Stok Listesi", "SELECT STKKOD, STKCINSI, STKBIRIM FROM STKKART WHERE 1=1", {"STKKOD", "STKCINSI"}, "STKKOD", {"Stok Kodu", "Stok Adı", "Birim"}, dialog)
    End Sub
End Class
Public Class StkBilgi
    Public StkKod, StkCinsi, StkBirim As String
End Class

''' <summary>Services.</summary>
Public Class FrmListHizmet
    Inherits ListeFormu(Of HizmetBilgi)
    Public Sub New(dialog As Boolean)
        ' HIZBIRIM is selected and has the caption "Birim", but it is not in the column-name list
        ' passed third.
        MyBase.New("Hizmet Listesi", "SELECT HIZKOD, HIZADI, HIZBIRIM FROM HIZMET WHERE 1=1", {"HIZKOD", "HIZADI"}, "HIZKOD", {"Hizmet Kodu", "Hizmet Adı", "Birim"}, dialog)
    End Sub
End Class
Public Class HizmetBilgi
    Public HizKod, HizAdi, HizBirim As String
End Class

''' <summary>Details of one kind (similar / special products), of all items or of the item given.</summary>
Public Class FrmListStkDet
    Inherits ListeFormu(Of StkDetBilgi)
    Const Sorgu As String = "SELECT STKDETBKOD AS DETAYKOD, STKDETSKOD, STKCINSI FROM STKDETAY LEFT JOIN STKKART ON STKKOD=STKDETSKOD WHERE STKDETTIP=@TIP"
    Public Sub New(tip As StokDetayTip, dialog As Boolean)
        MyBase.New("Stok Detay Listesi", Sorgu, {"STKDETBKOD", "STKDETSKOD", "STKCINSI"}, "STKDETBKOD", {"Detay Kodu", "Stok Kodu", "Stok Adı"}, dialog)
        ' The enum is passed as its integer, so STKDETTIP is compared with that number.
        Parametreler("@TIP") = CInt(tip)
    End Sub
    Public Sub New(kod As String, tip As StokDetayTip, dialog As Boolean)
        ' Narrows the list to the details of one item by appending an AND clause to Sorgu, so this
        ' constructor sets both @TIP and @KOD.
        MyBase.New("Stok Detay Listesi", Sorgu & " AND STKDETSKOD=@KOD", {"STKDETBKOD", "STKDETSKOD", "STKCINSI"}, "STKDETBKOD", {"Detay Kodu", "Stok Kodu", "Stok Adı"}, dialog)
        Parametreler("@TIP") = CInt(tip)
        Parametreler("@KOD") = kod
    End Sub
End Class
Public Class StkDetBilgi
    Public DetayKod, StkDetSKod As String
End Class

''' <summary>Barcodes with their item.</summary>
Public Class FrmListStkBarkod
    Inherits ListeFormu(Of BarkodBilgi)
    Public Sub New(dialog As Boolean)
        ' The barcode is aliased BARKODKOD to match the BarkodKod field, while the key and column
        ' list still name STKBARKOD.
        MyBase.New("Barkod Listesi", "SELECT STKBARKOD AS BARKODKOD, STKBARSTKKOD, STKCINSI FROM STKBARKOD LEFT JOIN STKKART ON STKKOD=STKBARSTKKOD WHERE 1=1", {"STKBARKOD", "STKBARSTKKOD", "STKCINSI"}, "STKBARKOD", {"Barkod", "Stok Kodu", "Stok Adı"}, dialog)
    End Sub
End Class
Public Class BarkodBilgi
    Public BarkodKod, StkBarStkKod As String
End Class
