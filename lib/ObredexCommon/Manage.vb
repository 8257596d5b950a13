Imports System.Data
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Data.Eta.Models
Imports ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup
Imports Moduller = ObredexCommon.Obredex.Enums.Moduller

Namespace Obredex.Data.Eta.Manage

    ''' <summary>The settings of a note type: ParamFisTip gives its IRSFISTIP and IRSGENFISTIP rows.</summary>
    Public Class ManageFisTip
        ''' <summary>
        ''' Only its connection string is used; the settings are read on a new connection outside
        ''' any caller transaction.
        ''' </summary>
        Private ReadOnly Cmd As SqlCommand
        Private ReadOnly FisTip As String
        Private ReadOnly MasterName As String

        Public Class Ayarlar
            Public Irsaliye As New MdlFisTip.Irsaliye
            Public IrsaliyeGenel As New MdlFisTip.IrsaliyeGenel
        End Class

        ''' <summary>modul names the module whose types are read; the delivery note is the one there is.</summary>
        Public Sub New(cmd As SqlCommand, fisTip As Object, modul As Moduller, masterName As String)
            ' modul is not kept; the types are always read from IRSFISTIP and IRSGENFISTIP.
            Me.Cmd = cmd
            ' The type comes in as any object; Nothing becomes "", and the value is trimmed text
            ' for the parse below.
            Me.FisTip = If(fisTip, "").ToString.Trim
            Me.MasterName = masterName
        End Sub

        ''' <summary>A type that does not exist gives empty settings (numbers 0).</summary>
        Public Function ParamFisTip() As Ayarlar
            Dim m As New Ayarlar
            Dim no As Integer = 0
            ' A type such as "" or "A1" returns the empty settings without querying.
            If Not Integer.TryParse(FisTip, no) Then Return m
            Using con As New SqlConnection(Cmd.Connection.ConnectionString)
                con.Open()
                ' Doldur copies the first row's columns into fields of the same name; no row
                ' leaves the defaults.
                IrsSql.Doldur(m.Irsaliye, IrsSql.Tablo(con, Nothing, "SELECT * FROM IRSFISTIP WHERE IRSFTNO=@p0", no))
                IrsSql.Doldur(m.IrsaliyeGenel, IrsSql.Tablo(con, Nothing, "SELECT * FROM " & MasterName & "..IRSGENFISTIP WHERE IRSGENFTNO=@p0", no))
            End Using
            Return m
        End Function
    End Class

    ''' <summary>
    ''' Writes delivery notes inside the caller's transaction (the command handed in carries the
    ''' connection and its transaction): the header IRSFIS, its lines IRSHAR, their extra values
    ''' (IRSFISTOPLAM, TIRSHARTOPLAM) and the stock slip STKFIS / STKHAR of the note type.
    ''' </summary>
    Public Class ManageIrsaliye
        ''' <summary>
        ''' All statements go through IrsSql with this command's connection and transaction, so the
        ''' connection must be open and the caller commits or rolls back.
        ''' </summary>
        Private ReadOnly Cmd As SqlCommand
        Private ReadOnly MasterName As String
        Private ReadOnly KulKod As String
        Private ReadOnly KulSevNo As Integer

        Public Class Result
            Public Property RefNo As Integer
            Public Property StkRefNo As Integer
            Public Property EvrakNo1 As String = ""
        End Class

        Public Sub New(cmd As SqlCommand, masterName As String, kulKod As String, kulSevNo As Integer)
            Me.Cmd = cmd
            Me.MasterName = masterName
            Me.KulKod = If(kulKod, "")
            Me.KulSevNo = kulSevNo
        End Sub

        ''' <summary>
        ''' Saves each note: a ref number of 0 (or one not in IRSFIS) inserts a new note, an existing
        ''' one is updated and its lines, totals and stock slip replaced. An empty document number
        ''' takes the next number of the type (IRSFTEVRAKNO). The stock balances of the items touched
        ''' are recomputed and the LOCKTABLE rows the caller took are given back.
        ''' </summary>
        Public Function CreateIrsaliye(sirketName As String, fisler As List(Of IRSFIS)) As List(Of Result)
            ' With a name such as "CO01" every table becomes "CO01.dbo.IRSFIS"; an empty name uses
            ' the connection's own database.
            Dim db As String = If(String.IsNullOrEmpty(sirketName), "", sirketName & ".dbo.")
            Dim sonuc As New List(Of Result)
            ' Collects the item codes of old and new stock lines of all notes; Distinct below
            ' hands each one to Mizan.Stok only once.
            Dim stoklar As New List(Of String)
            For Each fis In fisler
                sonuc.Add(Yaz(db, fis, stoklar))
            Next
            Dim miz As New Mizan(Cmd)
            For Each kod In stoklar.Distinct
                miz.Stok(kod)
            Next
            ' For modules 1 and 6 a LOCKTABLE row with LOCKDEGER 0 is inserted only when none
            ' exists; existing rows are not touched.
            For Each modul In {1, 6}
                If CInt(Skaler("SELECT COUNT(*) FROM " & db & "LOCKTABLE WHERE LOCKMODUL=@p0", modul)) = 0 Then
                    Skaler("INSERT INTO " & db & "LOCKTABLE (LOCKMODUL, LOCKDEGER) VALUES (@p0, 0)", modul)
                End If
            Next
            Return sonuc
        End Function

        Private Function Yaz(db As String, fis As IRSFIS, stoklar As List(Of String)) As Result
            ' The type must exist in the company's IRSFISTIP or the note fails with an exception,
            ' leaving the caller's transaction to be rolled back.
            Dim tip As DataTable = Tablo("SELECT IRSFTEVRAKNO, IRSFTSTKFTNO FROM " & db & "IRSFISTIP WHERE IRSFTNO=@p0", fis.IRSFISTIPI)
            If tip.Rows.Count = 0 Then Throw New Exception("İrsaliye Fiş Tipi Bulunamadı ...")
            Dim gen As DataTable = Tablo("SELECT IRSGENFTTIP, IRSGENFTIADE FROM " & MasterName & "..IRSGENFISTIP WHERE IRSGENFTNO=@p0", fis.IRSFISTIPI)
            ' The master's general type decides direction and return; with no row there, the
            ' model's values stay.
            If gen.Rows.Count > 0 Then
                fis.IRSFISGCFLAG = CInt(gen.Rows(0)(0))
                fis.IRSFISIADEFLAG = CInt(gen.Rows(0)(1))
            End If
            ' A note without a salesperson takes the user's number.
            If fis.IRSFISSEVNO = 0 Then fis.IRSFISSEVNO = KulSevNo
            fis.IRSFISEVRAKNO1 = If(fis.IRSFISEVRAKNO1, "").Trim

            Dim refNo As Integer = fis.IRSFISREFNO
            Dim eskiStk As Integer = 0
            Dim yeni As Boolean = True
            ' A positive ref that is not in IRSFIS is saved as a new note and gets a new identity
            ' ref.
            If refNo > 0 Then
                Dim eski As DataTable = Tablo("SELECT IRSFISSTKREFNO, IRSFISEVRAKNO1 FROM " & db & "IRSFIS WHERE IRSFISREFNO=@p0", refNo)
                If eski.Rows.Count > 0 Then
                    yeni = False
                    eskiStk = CInt(eski.Rows(0)(0))
                    ' On an update a blank document number keeps the stored one, so it does not
                    ' take a new counter value.
                    If fis.IRSFISEVRAKNO1 = "" Then fis.IRSFISEVRAKNO1 = eski.Rows(0)(1).ToString.Trim
                End If
            End If

            ' Document number: the type's counter moves on past any number already used.
            Dim sonNo As Long = CLng(tip.Rows(0)("IRSFTEVRAKNO"))
            Dim girilen As Long
            ' Counter 41 with "42" and "43" already used: the loop tries 42, 43 and 44, the note
            ' gets "44" and the counter becomes 44.
            If fis.IRSFISEVRAKNO1 = "" Then
                Do
                    sonNo += 1
                Loop While CInt(Skaler("SELECT COUNT(*) FROM " & db & "IRSFIS WHERE IRSFISTIPI=@p0 AND IRSFISEVRAKNO1=@p1", fis.IRSFISTIPI, sonNo.ToString)) > 0
                fis.IRSFISEVRAKNO1 = sonNo.ToString
                Skaler("UPDATE " & db & "IRSFISTIP SET IRSFTEVRAKNO=@p1 WHERE IRSFTNO=@p0", fis.IRSFISTIPI, CInt(sonNo))
            ElseIf Long.TryParse(fis.IRSFISEVRAKNO1, girilen) AndAlso girilen > sonNo AndAlso girilen <= Integer.MaxValue Then
                ' An entered number above the counter moves it on (counter 44, "100" makes it
                ' 100); "30" or "A-5" leaves it, and the upper bound keeps CInt in range.
                Skaler("UPDATE " & db & "IRSFISTIP SET IRSFTEVRAKNO=@p1 WHERE IRSFTNO=@p0", fis.IRSFISTIPI, CInt(girilen))
            End If

            ' The identity column is left out; list properties such as the lines are skipped by
            ' Degerler because they are neither value types nor strings.
            Dim baslik = IrsSql.Degerler(fis, "IRSFISREFNO")
            If yeni Then
                baslik.Add(IrsSql.Alan("IRSFISKAYKUL", KulKod))
                baslik.Add(IrsSql.Alan("IRSFISKAYTAR", Now))
                ' The new ref is the identity value of this INSERT.
                refNo = Ekle(db & "IRSFIS", baslik, True)
            Else
                baslik.Add(IrsSql.Alan("IRSFISDEGKUL", KulKod))
                baslik.Add(IrsSql.Alan("IRSFISDEGTAR", Now))
                Guncelle(db & "IRSFIS", baslik, "IRSFISREFNO", refNo)
            End If
            ' Written back, so the caller's model and the lines below carry the ref.
            fis.IRSFISREFNO = refNo

            ' Lines and their packaging values (IHTKONU 1 name, 2 quantity).
            Skaler("DELETE FROM " & db & "IRSHAR WHERE IRSHARREFNO=@p0", refNo)
            ' Lines and their packaging rows are deleted and written again on each save, so lines
            ' removed from the model disappear.
            Skaler("DELETE FROM " & db & "TIRSHARTOPLAM WHERE IHTREFNO=@p0", refNo)
            Dim sira As Integer = 0
            For Each har In fis.IRSHAREKET
                sira += 1
                har.IRSHARREFNO = refNo
                ' A line without a number gets its position, so the third line becomes 3; numbers
                ' already set are kept.
                If har.IRSHARSIRANO = 0 Then har.IRSHARSIRANO = sira
                ' Type, direction and return always follow the header; customer, date and source
                ' only fill empty values.
                har.IRSHARTIPI = fis.IRSFISTIPI
                har.IRSHARGCFLAG = fis.IRSFISGCFLAG
                har.IRSHARIADE = fis.IRSFISIADEFLAG
                If If(har.IRSHARCARKOD, "") = "" Then har.IRSHARCARKOD = fis.IRSFISCARKOD
                ' A date before 2 Jan 1900 counts as unset, which covers the 1 Jan 1900 that Deger
                ' writes for an empty date.
                If har.IRSHARTAR < #1/2/1900# Then har.IRSHARTAR = fis.IRSFISTAR
                If har.IRSHARKAYNAK = 0 Then har.IRSHARKAYNAK = fis.IRSFISKAYNAK
                ' The packaging name and quantity are not IRSHAR columns; they go to TIRSHARTOPLAM
                ' keyed by ref, item code and line number (IHTTIPI).
                Ekle(db & "IRSHAR", IrsSql.Degerler(har, "IRSHARAMBALAJ", "IRSHARAMBALAJMIK"))
                If If(har.IRSHARAMBALAJ, "").Trim <> "" Then
                    Skaler("INSERT INTO " & db & "TIRSHARTOPLAM (IHTREFNO, IHTKARTKOD, IHTTIPI, IHTKONU, IHTACIKLAMA1, IHTSAYI1) VALUES (@p0, @p1, @p2, 1, @p3, 0)",
                           refNo, If(har.IRSHARSTKKOD, ""), har.IRSHARSIRANO, har.IRSHARAMBALAJ.Trim)
                End If
                If har.IRSHARAMBALAJMIK <> 0 Then
                    Skaler("INSERT INTO " & db & "TIRSHARTOPLAM (IHTREFNO, IHTKARTKOD, IHTTIPI, IHTKONU, IHTACIKLAMA1, IHTSAYI1) VALUES (@p0, @p1, @p2, 2, '', @p3)",
                           refNo, If(har.IRSHARSTKKOD, ""), har.IRSHARSIRANO, har.IRSHARAMBALAJMIK)
                End If
            Next

            ' Extra header values by code, as the note form reads them back (IFTKONU).
            Skaler("DELETE FROM " & db & "IRSFISTOPLAM WHERE IFTREFNO=@p0", refNo)
            ' The discount rate is taken against the goods total less line discounts: 1000 - 200 =
            ' 800, and a general discount of 40 gives 5; a zero base gives 0 instead of dividing.
            Dim taban As Decimal = fis.IRSFISMALTOP - fis.IRSFISKALINDYTOP
            ' Fixed codes filled from header properties; T's second positional argument is the
            ' text, so T(81, x) stores x as IFTACIKLAMA1.
            Dim toplam As New List(Of IRSFISTOPLAM) From {
                T(31, tutar:=fis.IRSFISGENINDTOP, oran:=If(taban <> 0, fis.IRSFISGENINDTOP * 100 / taban, 0D)),
                T(80, sayi:=fis.IRSFISFATADRNO), T(81, fis.IRSFISADRSEVKYETKILI), T(82, fis.IRSFISADRSEVKTELEFON),
                T(83, fis.IRSFISFATADRYETKILI), T(84, fis.IRSFISFATADRTELEFON), T(85, fis.IRSFISFATADR1),
                T(86, fis.IRSFISFATADR2), T(87, fis.IRSFISFATADR3), T(88, fis.IRSFISFATADRULKE),
                T(89, fis.IRSFISFATADRIL), T(90, fis.IRSFISFATADRILCE), T(91, fis.IRSFISFATADRPOSTA),
                T(92, fis.IRSFISADRTASKOD), T(93, fis.IRSFISADRTASYETKILI), T(94, fis.IRSFISADRVERHESNO),
                T(95, tarih:=fis.IRSFISADRTARIH), T(96, fis.IRSFISADRTAKIPNO),
                T(6754, sayi:=fis.IRSFISGONDERIMSEKLI), T(6755, fis.IRSFISEPOSTA), T(6757, fis.IRSFISTASKOD),
                T(6417, fis.IRSFISTASUNVAN), T(6418, sayi:=fis.IRSFISVERKIMTIP), T(6419, fis.IRSFISVERKIMNO),
                T(6753, fis.IRSFISTESLIMEDEN), T(6758, fis.IRSFISSURUCUKODU), T(6421, fis.IRSFISSURUCUADI),
                T(6422, fis.IRSFISSURUCUSOYADI), T(6423, fis.IRSFISSURUCUTCNO), T(6424, fis.IRSFISARACPLAKA)}
            If fis.IRSTOPLAM IsNot Nothing Then
                ' Extra values from the model are added only for codes not already fixed, so an
                ' entry with code 81 is dropped and one with code 500 is kept.
                toplam.AddRange(fis.IRSTOPLAM.Where(Function(x) Not toplam.Exists(Function(y) y.IFTKONU = x.IFTKONU)).ToList)
            End If
            For Each ek In toplam
                Dim alanlar = IrsSql.Degerler(ek)
                ' Ref and cancel flag are added after the model's own values.
                alanlar.Add(IrsSql.Alan("IFTREFNO", refNo))
                alanlar.Add(IrsSql.Alan("IFTIPTALFLAG", 0))
                Ekle(db & "IRSFISTOPLAM", alanlar)
            Next

            ' 0 means the note has no stock slip; the header is updated either way, so a note that
            ' loses its stock lines stops pointing at the deleted slip.
            Dim stkRef As Integer = StokFisi(db, fis, CInt(tip.Rows(0)("IRSFTSTKFTNO")), eskiStk, stoklar)
            Skaler("UPDATE " & db & "IRSFIS SET IRSFISSTKREFNO=@p1 WHERE IRSFISREFNO=@p0", refNo, stkRef)
            fis.IRSFISSTKREFNO = stkRef
            Return New Result With {.RefNo = refNo, .StkRefNo = stkRef, .EvrakNo1 = fis.IRSFISEVRAKNO1}
        End Function

        ''' <summary>
        ''' Creates or replaces the note's stock slip: only stock lines whose item card exists move
        ''' stock. Without a stock slip type (or such lines) the old slip is deleted and 0 returned.
        ''' </summary>
        Private Function StokFisi(db As String, fis As IRSFIS, stkTip As Integer, eskiStk As Integer, stoklar As List(Of String)) As Integer
            If eskiStk > 0 Then
                ' The old slip's item codes are collected so that items dropped from the note also
                ' get their balances recomputed.
                For Each r As DataRow In Tablo("SELECT STKHARSTKKOD FROM " & db & "STKHAR WHERE STKHARREFNO=@p0", eskiStk).Rows
                    stoklar.Add(r(0).ToString.Trim)
                Next
                ' Old stock lines are always deleted; the current ones are written again below.
                Skaler("DELETE FROM " & db & "STKHAR WHERE STKHARREFNO=@p0", eskiStk)
            End If
            Dim satirlar As New List(Of IRSHAR)
            ' Stock moves only with a stock slip type that exists in STKFISTIP, and only for lines
            ' of code type 1 whose trimmed code has an item card; service and text lines never
            ' move stock.
            If stkTip > 0 AndAlso CInt(Skaler("SELECT COUNT(*) FROM " & db & "STKFISTIP WHERE STKFTNO=@p0", stkTip)) > 0 Then
                For Each har In fis.IRSHAREKET
                    If har.IRSHARKODTIP = 1 AndAlso If(har.IRSHARSTKKOD, "").Trim <> "" AndAlso
                       CInt(Skaler("SELECT COUNT(*) FROM " & db & "STKKART WHERE STKKOD=@p0", har.IRSHARSTKKOD.Trim)) > 0 Then satirlar.Add(har)
                Next
            End If
            If satirlar.Count = 0 Then
                ' With no lines to move, the old slip header goes too and the note keeps no stock
                ' ref.
                If eskiStk > 0 Then Skaler("DELETE FROM " & db & "STKFIS WHERE STKFISREFNO=@p0", eskiStk)
                Return 0
            End If

            ' STKFISIRSREFNO links the slip to the note and STKFISKAYNAK marks the delivery note
            ' module as its source.
            Dim baslik = IrsSql.Liste("STKFISTIPI", stkTip, "STKFISGCFLAG", fis.IRSFISGCFLAG, "STKFISIADEFLAG", fis.IRSFISIADEFLAG,
                "STKFISTAR", fis.IRSFISTAR, "STKFISSAAT", fis.IRSFISSAAT, "STKFISEVRAKNO1", fis.IRSFISEVRAKNO1,
                "STKFISCARKOD", fis.IRSFISCARKOD, "STKFISCARUNVAN", fis.IRSFISCARUNVAN, "STKFISANADEPO", fis.IRSFISANADEPO,
                "STKFISACIKLAMA", "İrsaliye " & fis.IRSFISEVRAKNO1, "STKFISIRSREFNO", fis.IRSFISREFNO, "STKFISKAYNAK", CInt(Moduller.Irsaliye),
                "STKFISIPTALFLAG", 0, "STKFISMALTOP", fis.IRSFISMALTOP, "STKFISGENTOPLAM", fis.IRSFISGENTOPLAM)
            Dim stkRef As Integer = eskiStk
            ' The old slip is reused when its header still exists; when the UPDATE finds no row,
            ' or there was no slip, a new header with the creator fields is inserted.
            If eskiStk = 0 OrElse Guncelle(db & "STKFIS", baslik, "STKFISREFNO", eskiStk) = 0 Then
                baslik.Add(IrsSql.Alan("STKFISKAYKUL", KulKod))
                baslik.Add(IrsSql.Alan("STKFISKAYTAR", Now))
                stkRef = Ekle(db & "STKFIS", baslik, True)
            End If
            For Each har In satirlar
                ' Each stock line takes the header's direction and return flag; STKHARDEPO is
                ' always 0, while STKHARDEPOKOD carries the line's warehouse.
                Ekle(db & "STKHAR", IrsSql.Liste("STKHARREFNO", stkRef, "STKHARSIRANO", har.IRSHARSIRANO, "STKHARTIPI", stkTip,
                    "STKHARGCFLAG", fis.IRSFISGCFLAG, "STKHARIADE", fis.IRSFISIADEFLAG, "STKHAROZELFIS", 0, "STKHARDEPO", 0,
                    "STKHARTAR", har.IRSHARTAR, "STKHARKODTIP", 1, "STKHARSTKKOD", har.IRSHARSTKKOD.Trim, "STKHARSTKCINS", har.IRSHARSTKCINS,
                    "STKHARSTKBRM", har.IRSHARSTKBRM, "STKHARDEPOKOD", har.IRSHARDEPOKOD, "STKHARMIKTAR", har.IRSHARMIKTAR,
                    "STKHARFIYAT", har.IRSHARFIYAT, "STKHARTUTAR", har.IRSHARTUTAR, "STKHARKDVYUZ", har.IRSHARKDVYUZ,
                    "STKHARDOVKOD", har.IRSHARDOVKOD, "STKHARDOVFIYAT", har.IRSHARDOVFIYAT, "STKHARPARTINO", har.IRSHARPARTINO,
                    "STKHARCARKOD", fis.IRSFISCARKOD, "STKHARIRSREFNO", fis.IRSFISREFNO, "STKHARIPTALFLAG", 0,
                    "STKHARKAYNAK", CInt(Moduller.Irsaliye)))
                stoklar.Add(har.IRSHARSTKKOD.Trim)
            Next
            Return stkRef
        End Function

        Private Shared Function T(konu As Integer, Optional aciklama As String = "", Optional sayi As Integer = 0,
                                  Optional tutar As Decimal = 0, Optional oran As Decimal = 0, Optional tarih As Date = #1/1/1900#) As IRSFISTOPLAM
            ' Unset arguments give empty text, zero numbers and 1 Jan 1900; Nothing text is stored
            ' as "".
            Return New IRSFISTOPLAM With {.IFTKONU = konu, .IFTACIKLAMA1 = If(aciklama, ""), .IFTTAMSAYI1 = sayi, .IFTTUTAR = tutar, .IFTORAN = oran, .IFTVADETAR = tarih}
        End Function

        Private Function Tablo(sql As String, ParamArray p() As Object) As DataTable
            ' Reads inside the caller's transaction, so rows written earlier in the same save are
            ' visible.
            Return IrsSql.Tablo(Cmd.Connection, Cmd.Transaction, sql, p)
        End Function

        Private Function Skaler(sql As String, ParamArray p() As Object) As Object
            Return IrsSql.Komut(Cmd.Connection, Cmd.Transaction, sql, p).ExecuteScalar
        End Function

        ''' <summary>INSERT of the columns; with kimlik the new identity value is returned.</summary>
        Private Function Ekle(tablo As String, alanlar As List(Of KeyValuePair(Of String, Object)), Optional kimlik As Boolean = False) As Integer
            ' Parameters are numbered by position: ("A", 1), ("B", 2) gives "INSERT INTO t (A, B)
            ' VALUES (@p0, @p1)".
            Dim sql As String = "INSERT INTO " & tablo & " (" & String.Join(", ", alanlar.Select(Function(a) a.Key)) &
                ") VALUES (" & String.Join(", ", alanlar.Select(Function(a, i) "@p" & i)) & ")"
            ' SCOPE_IDENTITY returns the identity made by this INSERT in this batch, not one made
            ' by another statement.
            Dim c = IrsSql.Komut(Cmd.Connection, Cmd.Transaction, sql & If(kimlik, "; SELECT CAST(SCOPE_IDENTITY() AS INT)", ""), alanlar.Select(Function(a) a.Value).ToArray)
            ' Without kimlik the result is the number of rows inserted.
            Return If(kimlik, CInt(c.ExecuteScalar), c.ExecuteNonQuery)
        End Function

        ''' <summary>UPDATE of the columns of the row whose anahtar is deger; gives the rows changed.</summary>
        Private Function Guncelle(tablo As String, alanlar As List(Of KeyValuePair(Of String, Object)), anahtar As String, deger As Object) As Integer
            ' The key takes the next index: three columns give "SET A=@p0, B=@p1, C=@p2 WHERE
            ' key=@p3".
            Dim sql As String = "UPDATE " & tablo & " SET " & String.Join(", ", alanlar.Select(Function(a, i) a.Key & "=@p" & i)) &
                " WHERE " & anahtar & "=@p" & alanlar.Count
            Dim degerler = alanlar.Select(Function(a) a.Value).ToList
            degerler.Add(deger)
            Return IrsSql.Komut(Cmd.Connection, Cmd.Transaction, sql, degerler.ToArray).ExecuteNonQuery
        End Function
    End Class

End Namespace

Namespace Obredex.Data.Eta
    ''' <summary>Parameterised commands (@p0, @p1 ...) and the model values they take.</summary>
    Friend Module IrsSql
        Function Komut(con As SqlConnection, tr As SqlTransaction, sql As String, ParamArray p() As Object) As SqlCommand
            Dim c As New SqlCommand(sql, con, tr)
            For i As Integer = 0 To p.Length - 1
                ' Every value passes through Deger, and AddWithValue takes the parameter type from
                ' the converted value.
                c.Parameters.AddWithValue("@p" & i, Deger(p(i)))
            Next
            Return c
        End Function

        Function Tablo(con As SqlConnection, tr As SqlTransaction, sql As String, ParamArray p() As Object) As DataTable
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(Komut(con, tr, sql, p))
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>A value as a column takes it: Nothing as '', flags as 1/0, no date before 1900.</summary>
        Function Deger(v As Object) As Object
            ' Nothing becomes an empty string, not NULL, so unset text columns store "".
            If v Is Nothing Then Return ""
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            ' An unset Date (1 Jan 0001) is written as 1 Jan 1900, within the range a SQL Server
            ' datetime column accepts.
            If TypeOf v Is Date AndAlso CDate(v) < #1/1/1900# Then Return #1/1/1900#
            Return v
        End Function

        Function Alan(ad As String, deger As Object) As KeyValuePair(Of String, Object)
            Return New KeyValuePair(Of String, Object)(ad, deger)
        End Function

        ''' <summary>Column / value pairs from alternating names and values.</summary>
        Function Liste(ParamArray ciftler() As Object) As List(Of KeyValuePair(Of String, Object))
            Dim l As New List(Of KeyValuePair(Of String, Object))
            ' Stepping to Length - 2 ignores a trailing name that has no value.
            For i As Integer = 0 To ciftler.Length - 2 Step 2
                l.Add(Alan(CStr(ciftler(i)), ciftler(i + 1)))
            Next
            Return l
        End Function

        ''' <summary>The model's simple properties as column / value pairs, but those named in haric.</summary>
        Function Degerler(o As Object, ParamArray haric() As String) As List(Of KeyValuePair(Of String, Object))
            Dim l As New List(Of KeyValuePair(Of String, Object))
            For Each p In o.GetType.GetProperties
                ' Only value types (nullable ones too) and strings are kept, minus the excluded
                ' names; collections and other objects are skipped.
                If haric.Contains(p.Name) OrElse Not (p.PropertyType.IsValueType OrElse p.PropertyType Is GetType(String)) Then Continue For
                l.Add(Alan(p.Name, p.GetValue(o, Nothing)))
            Next
            Return l
        End Function

        ''' <summary>Fills the public fields of hedef from the first row's columns of the same name.</summary>
        Sub Doldur(hedef As Object, dt As DataTable)
            ' Without a row the target keeps all its current values.
            If dt.Rows.Count = 0 Then Return
            For Each f In hedef.GetType.GetFields
                ' Missing columns and NULL values leave the field as it is; CTypeDynamic converts
                ' the rest, e.g. a decimal column into an Integer field.
                If dt.Columns.Contains(f.Name) AndAlso Not IsDBNull(dt.Rows(0)(f.Name)) Then
                    f.SetValue(hedef, CTypeDynamic(dt.Rows(0)(f.Name), f.FieldType))
                End If
            Next
        End Sub
    End Module
End Namespace
