Imports ObredexForms
Imports ObredexCommon.Obredex.Enums

''' <summary>Customers; a text put in txtAra before showing is the first search.</summary>
Public Class FrmListCarKart
    Inherits ListeFormu(Of CarKartBilgi)
    Public Sub New(dialog As Boolean)
        MyBase.New("Cari Listesi", "SELECT CARKOD, CARUNVAN AS UNVAN1, CARYETKILI FROM CARKART WHERE 1=1", {"CARKOD", "CARUNVAN", "CARYETKILI"}, "CARKOD", {"Cari Kodu", "Ünvan", "Yetkili"}, dialog)
    End Sub
End Class
Public Class CarKartBilgi
    Public CarKod, Unvan1, CarYetkili As String
End Class

''' <summary>
''' The addresses of one customer (ADRESLER rows of the customer module); IResult is the picked
''' address, its ADRTIP the address number the address lookups of the forms use.
''' </summary>
Public Class FrmListCarAdres
    Inherits ListeFormu(Of AdresBilgi)
    ''' <param name="modul">the module the list is opened for; the addresses are the customer module's</param>
    Public Sub New(carKod As String, modul As Moduller)
        MyBase.New("Cari Adresleri", "SELECT ADRITEMNO AS ADRTIP, ADRADRES1, ADRADRES2, ADRADRES3, ADRULKE, ADRIL, ADRILCE, ADRPOSTAKOD, ADRTEL1, ADRYETKILI FROM ADRESLER WHERE ADRMODUL='2' AND ADRKONU=1 AND ADRTIP=1 AND ADRKOD1=@CARKOD",
                   {"ADRADRES1", "ADRADRES2", "ADRADRES3", "ADRIL", "ADRILCE", "ADRYETKILI"}, "ADRITEMNO", {"Adres No", "Adres 1", "Adres 2", "Adres 3", "Ülke", "İl", "İlçe", "Posta Kodu", "Telefon", "Yetkili"})
        Parametreler("@CARKOD") = carKod
    End Sub
    Public ReadOnly Property IResult As AdresBilgi
        Get
            Return Result(0)
        End Get
    End Property
End Class
Public Class AdresBilgi
    Public ADRTIP As Integer
    Public ADRADRES1, ADRADRES2, ADRADRES3, ADRULKE, ADRIL, ADRILCE, ADRPOSTAKOD, ADRTEL1, ADRYETKILI As String
End Class
