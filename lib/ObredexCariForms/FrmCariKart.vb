Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' The customer card: Eski_carkart shows a customer of CARKART with its first address (ADRESLER),
''' Yeni_carkart lets the user enter a new one. Kaydet writes the card and the address that the
''' delivery note reads (module 2, subject 1, type 1, item 1).
''' </summary>
Public Class FrmCariKart
    Inherits KartFormu

    ''' <summary>
    ''' Only the customer kind exists here, and Tip holds it without changing the card's queries.
    ''' </summary>
    Public Enum PotType
        Cari = 1
    End Enum

    ''' <summary>
    ''' Kept from the constructor, but the reads and writes below always use the customer module's
    ''' addresses (ADRMODUL '2'), whatever Modul holds.
    ''' </summary>
    Public Modul As Moduller
    Public Tip As PotType
    ''' <summary>
    ''' Chooses INSERT or UPDATE in btnKaydet_Click; Eski_carkart clears it for a found card and a
    ''' successful save clears it, so saving the same card again updates it.
    ''' </summary>
    Private Yeni As Boolean = True
    Public Sub New(Modul As Moduller, Tip As PotType)
        ' The part before each "|" is the key this class uses with Kart, and btnKaydet_Click turns
        ' every key into an "@" parameter, so the ADR... keys must match the @ADR... placeholders
        ' of the address SQL.
        MyBase.New("Cari Kartı", False, Nothing, "CARKOD|Cari Kodu", "CARUNVAN|Ünvan", "CARYETKILI|Yetkili", "CARVERDAIRE|Vergi Dairesi",
                       "CARVERHESNO|Vergi No", "ADRADRES1|Adres 1", "ADRADRES2|Adres 2", "ADRILCE|İlçe", "ADRIL|İl",
                       "ADRULKE|Ülke", "ADRPOSTAKOD|Posta Kodu", "ADRTEL1|Telefon", "CARUYARI|Uyarı")
        Me.Modul = Modul
        Me.Tip = Tip
    End Sub

    Public Sub Yeni_carkart()
        Yeni = True
        ' Showing no row empties the fields, and unlocking CARKOD lets the user type the new code.
        Goster(Kart, Nothing)
        Kart("CARKOD").ReadOnly = False
        Text = "Cari Kartı - Yeni"
    End Sub

    Public Sub Eski_carkart(CarKod As String)
        Try
            ' The LEFT JOIN takes only the address whose item number is the card's CARIRSADRNO,
            ' the one the delivery note reads; a card with no such address still shows, with empty
            ' address fields.
            Dim dt As DataTable = Tablo("SELECT TOP 1 C.*, A.ADRADRES1, A.ADRADRES2, A.ADRILCE, A.ADRIL, A.ADRULKE, A.ADRPOSTAKOD, A.ADRTEL1 " &
                "FROM CARKART C LEFT JOIN ADRESLER A ON A.ADRMODUL='2' AND A.ADRKONU=1 AND A.ADRTIP=1 AND A.ADRKOD1=C.CARKOD AND A.ADRITEMNO=C.CARIRSADRNO " &
                "WHERE C.CARKOD=@CARKOD", "@CARKOD", CarKod)
            ' An unknown code turns the form into a new-card entry instead of leaving the previous
            ' customer on screen.
            If dt.Rows.Count = 0 Then
                Msg.Mesaj("Kayıt Bulunamadı ...", True)
                Yeni_carkart()
                Exit Sub
            End If
            Yeni = False
            Goster(Kart, dt.Rows(0))
            ' The code is locked because the UPDATEs of the save find the card by CARKOD.
            Kart("CARKOD").ReadOnly = True
            Text = "Cari Kartı - " & Kart("CARKOD").Text
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        ' Trimmed and upper-cased, so " ab12 " is checked and saved as "AB12".
        Dim kod As String = Kart("CARKOD").Text.Trim.ToUpper
        If kod = "" Or Kart("CARUNVAN").Text.Trim = "" Then
            Msg.Mesaj("Lütfen Cari Kodu ve Ünvan Giriniz ...", True)
            Exit Sub
        End If
        ' Alternating name and value, e.g. "@CARKOD", "AB12", "@CARUNVAN", ...; CARKOD takes the
        ' normalised code instead of the raw text.
        Dim p As New List(Of Object)
        For Each k In Kart
            p.Add("@" & k.Key) : p.Add(If(k.Key = "CARKOD", kod, k.Value.Text.Trim))
        Next
        ' A separate connection on the session's connection string, so that the transaction holds
        ' only the statements of this save.
        Using cn As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            cn.Open()
            Dim cmd As SqlCommand = cn.CreateCommand
            cmd.Transaction = cn.BeginTransaction
            Try
                Dim adres As String = "ADRADRES1=@ADRADRES1, ADRADRES2=@ADRADRES2, ADRILCE=@ADRILCE, ADRIL=@ADRIL, ADRULKE=@ADRULKE, ADRPOSTAKOD=@ADRPOSTAKOD, ADRTEL1=@ADRTEL1"
                If Yeni Then
                    ' The duplicate check runs inside the transaction; on a clash it rolls back
                    ' before leaving, and the Using closes the connection.
                    cmd.CommandText = "SELECT COUNT(*) FROM CARKART WHERE CARKOD=@CARKOD"
                    Parametre(cmd, p.ToArray)
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        cmd.Transaction.Rollback()
                        Msg.Mesaj("Bu Cari Kodu Kullanılıyor ...", True)
                        Exit Sub
                    End If
                    ' A new card points all three address numbers at item 1, so the address
                    ' written below becomes item 1.
                    Calistir(cmd, "INSERT INTO CARKART (CARKOD, CARUNVAN, CARYETKILI, CARVERDAIRE, CARVERHESNO, CARUYARI, CARCALFLAG, CARKARALISTEFLAG, CARKARALISTEACK, CAREFATFLAG, CARIRSADRNO, CARFATADRNO, CARYAZADRNO) " &
                        "VALUES (@CARKOD, @CARUNVAN, @CARYETKILI, @CARVERDAIRE, @CARVERHESNO, @CARUYARI, 1, 0, '', 0, 1, 1, 1)", p.ToArray)
                Else
                    ' Only the editable columns change; the flags and address numbers stay as they
                    ' are stored.
                    Calistir(cmd, "UPDATE CARKART SET CARUNVAN=@CARUNVAN, CARYETKILI=@CARYETKILI, CARVERDAIRE=@CARVERDAIRE, CARVERHESNO=@CARVERHESNO, CARUYARI=@CARUYARI WHERE CARKOD=@CARKOD", p.ToArray)
                End If
                ' The address row is the one the delivery note reads as number CARIRSADRNO.
                If Calistir(cmd, "UPDATE ADRESLER SET " & adres & " WHERE ADRMODUL='2' AND ADRKONU=1 AND ADRTIP=1 AND ADRKOD1=@CARKOD " &
                            "AND ADRITEMNO=(SELECT CARIRSADRNO FROM CARKART WHERE CARKOD=@CARKOD)", p.ToArray) = 0 Then
                    ' Runs when the UPDATE reports 0 rows, i.e. no address yet; the item number
                    ' comes from the card's CARIRSADRNO, ADRADRES3 is left empty and the contact
                    ' is taken from CARYETKILI.
                    Calistir(cmd, "INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRYETKILI, ADRADRES1, ADRADRES2, ADRADRES3, ADRILCE, ADRIL, ADRULKE, ADRPOSTAKOD, ADRTEL1) " &
                        "SELECT '2', 1, 1, @CARKOD, CARIRSADRNO, @CARYETKILI, @ADRADRES1, @ADRADRES2, '', @ADRILCE, @ADRIL, @ADRULKE, @ADRPOSTAKOD, @ADRTEL1 FROM CARKART WHERE CARKOD=@CARKOD", p.ToArray)
                End If
                cmd.Transaction.Commit()
                ' After the commit the card counts as existing, so the next save updates it.
                Yeni = False
                Kaydedildi("CARKOD", kod)
            Catch ex As Exception
                ' The rollback has its own Try so that a failing rollback cannot hide the original
                ' error shown next.
                Try : cmd.Transaction.Rollback() : Catch : End Try
                Msg.Hata(ex)
            End Try
        End Using
    End Sub
End Class
