' Stands in for SQL Server: one client session over SQLite (Mono.Data.Sqlite), one file per database.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>A column of a result: name and SQL Server type.</summary>
Public Class Kolon
    Public Ad As String
    ''' <summary>I1 I2 I4 I8 B (bit) D (decimal) F (float) T (datetime) S (string) X (binary)</summary>
    Public Tur As String = "S"
    Public P As Byte = 18, S As Byte = 0

    Public Function TipAyarla(tip As String) As Boolean
        tip = If(tip, "").ToLowerInvariant
        Dim m = Regex.Match(tip, "\(\s*(\d+)\s*(?:,\s*(\d+))?\s*\)")
        If tip.Contains("char") OrElse tip.Contains("text") Then
            Tur = "S"
        ElseIf tip.Contains("bigint") Then
            Tur = "I8"
        ElseIf tip.Contains("smallint") Then
            Tur = "I2"
        ElseIf tip.Contains("tinyint") Then
            Tur = "I1"
        ElseIf tip.Contains("int") Then
            Tur = "I4"
        ElseIf tip.StartsWith("bit") OrElse tip.StartsWith("bool") Then
            Tur = "B"
        ElseIf tip.StartsWith("dec") OrElse tip.StartsWith("num") Then
            Tur = "D"
            P = If(m.Success, CByte(Math.Min(38, CInt(m.Groups(1).Value))), CByte(18))
            S = If(m.Success AndAlso m.Groups(2).Success, CByte(m.Groups(2).Value), CByte(0))
        ElseIf tip.Contains("money") Then
            Tur = "D" : P = If(tip.StartsWith("small"), CByte(10), CByte(19)) : S = 4
        ElseIf tip.StartsWith("float") OrElse tip.StartsWith("real") OrElse tip.StartsWith("double") Then
            Tur = "F"
        ElseIf tip.Contains("date") OrElse tip.Contains("time") Then
            Tur = "T"
        ElseIf tip.Contains("binary") OrElse tip.Contains("image") OrElse tip.Contains("blob") Then
            Tur = "X"
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>Type from the values when the statement does not show it.</summary>
    Public Sub DegerdenAyarla(satirlar As List(Of Object()), i As Integer)
        Dim tur = ""
        For Each r In satirlar
            Dim v = r(i)
            Dim t = ""
            If TypeOf v Is Long OrElse TypeOf v Is Integer Then
                t = If(CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue, "I8", "I4")
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single Then
                t = "F"
            ElseIf TypeOf v Is Decimal Then
                t = "D"
            ElseIf TypeOf v Is DateTime Then
                t = "T"
            ElseIf TypeOf v Is Boolean Then
                t = "B"
            ElseIf TypeOf v Is Byte() Then
                t = "X"
            ElseIf TypeOf v Is String Then
                t = "S"
            End If
            If t = "" Then Continue For
            If tur = "" OrElse (tur = "I4" AndAlso (t = "I8" OrElse t = "F")) OrElse (tur = "I8" AndAlso t = "F") Then
                tur = t
            ElseIf tur <> t AndAlso Not (t = "I4" AndAlso (tur = "I8" OrElse tur = "F")) AndAlso Not (t = "I8" AndAlso tur = "F") Then
                tur = "S"
            End If
        Next
        Tur = If(tur = "", "I4", tur)
        If Tur = "D" Then P = 38 : S = 9
    End Sub

    ''' <summary>The value as the CLR type SQL Server gives for this column.</summary>
    Public Function Donustur(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        Dim ic = CultureInfo.InvariantCulture
        Try
            Select Case Tur
                Case "I1", "I2", "I4", "I8"
                    Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v), NumberStyles.Float, ic), Convert.ToDecimal(v, ic))
                    ' Every integer type comes back as Long here, while SQL Server gives Byte,
                    ' Short, Integer or Long for tinyint, smallint, int and bigint; a fraction is
                    ' cut toward zero.
                    Return Decimal.ToInt64(Decimal.Truncate(d))
                Case "B"
                    If TypeOf v Is String Then Return CStr(v).Trim = "1" OrElse String.Equals(CStr(v).Trim, "true", StringComparison.OrdinalIgnoreCase)
                    Return Convert.ToDouble(v, ic) <> 0
                Case "D"
                    Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v), NumberStyles.Float, ic), Convert.ToDecimal(v, ic))
                    Return Math.Round(d, S, MidpointRounding.AwayFromZero)
                Case "F" : Return Convert.ToDouble(v, ic)
                Case "T"
                    If TypeOf v Is DateTime Then Return v
                    Dim s = TarihMetni(v)
                    If s Is Nothing Then Return DBNull.Value
                    Return DateTime.ParseExact(s, "yyyy-MM-dd HH:mm:ss.fff", ic)
                Case "X" : Return If(TypeOf v Is Byte(), v, Text.Encoding.UTF8.GetBytes(Convert.ToString(v, ic)))
            End Select
            If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", ic)
            If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
            Return Convert.ToString(v, ic)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function
End Class

''' <summary>What a statement gives back: rows, a row count, or a transaction change.</summary>
Public Class Sonuc
    Public Kolonlar As List(Of Kolon)
    Public Satirlar As List(Of Object())
    Public Sayi As Long = -1
    ''' <summary>&HC1 select, &HC3 insert, &HC4 delete, &HC5 update.</summary>
    Public Komut As Integer
    ''' <summary>8 begin, 9 commit, 10 rollback (ENVCHANGE types).</summary>
    Public IslemTuru As Integer
    Public Tanimlayici As Long
End Class

<SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class BenzerFonksiyonu
    Inherits SqliteFunction
    Shared ReadOnly Desenler As New Dictionary(Of String, Regex)
    Shared Function Katla(s As String) As String
        Return s.Replace("İ"c, "i"c).Replace("ı"c, "i"c).ToLowerInvariant
    End Function
    Public Overrides Function Invoke(args() As Object) As Object
        If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
        Dim desen = Katla(Convert.ToString(args(0), CultureInfo.InvariantCulture))
        Dim rx As Regex = Nothing
        SyncLock Desenler
            If Not Desenler.TryGetValue(desen, rx) Then
                Dim sb As New Text.StringBuilder("^")
                Dim i = 0
                While i < desen.Length
                    Dim c = desen(i)
                    If c = "%"c Then
                        sb.Append(".*")
                    ElseIf c = "_"c Then
                        sb.Append(".")
                    ElseIf c = "["c AndAlso desen.IndexOf("]"c, i) > i Then
                        Dim e = desen.IndexOf("]"c, i)
                        Dim ic = desen.Substring(i + 1, e - i - 1)
                        sb.Append("[").Append(If(ic.StartsWith("^"), "^" & Regex.Escape(ic.Substring(1)), Regex.Escape(ic)).Replace("\-", "-")).Append("]")
                        i = e
                    Else
                        sb.Append(Regex.Escape(c.ToString))
                    End If
                    i += 1
                End While
                rx = New Regex(sb.Append("$").ToString, RegexOptions.Singleline)
                Desenler(desen) = rx
            End If
        End SyncLock
        Return If(rx.IsMatch(Katla(Convert.ToString(args(1), CultureInfo.InvariantCulture))), 1L, 0L)
    End Function
End Class

<SqliteFunction(Name:="TDSTARIH", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class TarihFonksiyonu
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If TypeOf args(0) Is DBNull Then Return DBNull.Value
        Return If(CObj(TarihMetni(args(0))), args(0))
    End Function
End Class

Public Class Oturum
    Implements IDisposable
    Public Bag As SqliteConnection
    Public ReadOnly Db As String
    ReadOnly VeriYolu As String
    ''' <summary>
    ''' Variables stay in this dictionary across every batch of the session, while SQL Server
    ''' variables last only for the batch that declares them.
    ''' </summary>
    Public Degiskenler As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Public DegiskenTipleri As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public NoCount As Boolean
    Public SonKimlik As Object = DBNull.Value
    Public IslemVar As Boolean
    Public IslemNo As Long
    ReadOnly Ekliler As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    ReadOnly Eklenecek As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Shared SemaSurum As Integer
    Dim YukluSurum As Integer = -1
    Dim Sema As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Dim Kimlikler As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Shared Sub New()
        SqliteFunction.RegisterFunction(GetType(BenzerFonksiyonu))
        SqliteFunction.RegisterFunction(GetType(TarihFonksiyonu))
    End Sub

    Public Shared Function Dosya(veriYolu As String, db As String) As String
        Return Path.Combine(veriYolu, db.ToUpperInvariant & ".db")
    End Function

    Public Sub New(veriYolu As String, db As String)
        Me.VeriYolu = veriYolu
        Me.Db = db
        Directory.CreateDirectory(veriYolu)
        Bag = New SqliteConnection("Data Source=" & Dosya(veriYolu, db) & ";Version=3;Journal Mode=WAL")
        Bag.Open()
        Yap("PRAGMA journal_mode=WAL")
        Yap("PRAGMA synchronous=NORMAL")
        Yap("PRAGMA busy_timeout=30000")
        For Each f In Directory.GetFiles(veriYolu, "*.db")
            Dim ad = Path.GetFileNameWithoutExtension(f)
            If Not String.Equals(ad, db, StringComparison.OrdinalIgnoreCase) Then Ekle(ad)
        Next
    End Sub

    Sub Yap(sql As String)
        Using c As New SqliteCommand(sql, Bag)
            c.ExecuteNonQuery()
        End Using
    End Sub

    Sub Ekle(ad As String)
        If Ekliler.Contains(ad) Then Return
        Using c As New SqliteCommand("ATTACH DATABASE @f AS """ & ad.ToUpperInvariant & """", Bag)
            c.Parameters.Add(New SqliteParameter("@f", Dosya(VeriYolu, ad)))
            c.ExecuteNonQuery()
        End Using
        Ekliler.Add(ad)
        Yap("PRAGMA """ & ad.ToUpperInvariant & """.journal_mode=WAL")
        YukluSurum = -1
    End Sub

    ''' <summary>The SQLite schema name for a database name of the statement.</summary>
    Public Function SemaAdi(ad As String) As String
        If String.Equals(ad, Db, StringComparison.OrdinalIgnoreCase) Then Return "main"
        If Not Ekliler.Contains(ad) Then Eklenecek.Add(ad)
        Return ad.ToUpperInvariant
    End Function

    Sub SemaYukle()
        If YukluSurum = SemaSurum Then Return
        YukluSurum = SemaSurum
        Sema.Clear() : Kimlikler.Clear()
        Dim semalar As New List(Of String) From {"main"}
        semalar.AddRange(Ekliler.Select(Function(x) x.ToUpperInvariant))
        For Each s In semalar
            Dim tablolar As New List(Of String)
            Using c As New SqliteCommand("SELECT name, sql FROM """ & s & """.sqlite_master WHERE type='table'", Bag), r = c.ExecuteReader
                While r.Read
                    tablolar.Add(r.GetString(0))
                    If Convert.ToString(r.GetValue(1)).ToUpperInvariant.Contains("AUTOINCREMENT") Then Kimlikler.Add(r.GetString(0))
                End While
            End Using
            For Each tb In tablolar
                Using c As New SqliteCommand("PRAGMA """ & s & """.table_info(""" & tb & """)", Bag), r = c.ExecuteReader
                    While r.Read
                        Dim ad = r.GetString(1)
                        If Not Sema.ContainsKey(ad) Then Sema(ad) = Convert.ToString(r.GetValue(2))
                    End While
                End Using
            Next
        Next
    End Sub

    Public Function KolonTipi(ad As String) As String
        SemaYukle()
        Dim t As String = Nothing
        Return If(Sema.TryGetValue(ad, t), t, "")
    End Function

    Public Function DegiskenTipi(ad As String) As String
        Dim t As String = Nothing
        Return If(DegiskenTipleri.TryGetValue(ad, t), t, "")
    End Function

    ' ---------- running a batch ----------

    ''' <summary>Runs a T-SQL batch; what each statement gives is added to sonuc as it runs.</summary>
    Public Sub Calistir(sql As String, sonuc As List(Of Sonuc))
        For Each f In New Ayristirici(Ayir(sql)).Blok(False)
            Yurut(f, sonuc)
        Next
    End Sub

    Sub Yurut(f As Ifade, sonuc As List(Of Sonuc))
        If f.Alt IsNot Nothing Then
            For Each a In f.Alt
                Yurut(a, sonuc)
            Next
        ElseIf f.Kosul IsNot Nothing Then
            Dim k = Ayir("SELECT CASE WHEN")
            k.AddRange(f.Kosul)
            k.AddRange(Ayir("THEN 1 ELSE 0 END"))
            If Convert.ToInt64(Deger(k)) = 1 Then
                Yurut(f.Ise, sonuc)
            ElseIf f.Degilse IsNot Nothing Then
                Yurut(f.Degilse, sonuc)
            End If
        ElseIf f.Toks.Count > 0 Then
            Basit(f.Toks, sonuc)
        End If
    End Sub

    Function Komut(c As Cevrilmis) As SqliteCommand
        If Eklenecek.Count > 0 Then
            For Each a In Eklenecek.ToList
                Ekle(a)
            Next
            Eklenecek.Clear()
        End If
        Dim k As New SqliteCommand(c.Sql, Bag)
        For Each ad In c.Degiskenler
            Dim v As Object = Nothing
            If Not Degiskenler.TryGetValue(ad, v) Then Throw New Exception("Must declare the scalar variable """ & ad & """.")
            If v Is Nothing Then v = DBNull.Value
            If TypeOf v Is DateTime Then
                v = TarihMetni(v)
            ElseIf TypeOf v Is Boolean Then
                v = If(CBool(v), 1L, 0L)
            ElseIf TypeOf v Is Decimal OrElse TypeOf v Is Single Then
                ' Decimal and Single values are bound as Double, so a decimal with more digits
                ' than a Double holds loses precision, which SQL Server's decimal keeps.
                v = Convert.ToDouble(v)
            ElseIf TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then
                v = Convert.ToInt64(v)
            ElseIf TypeOf v Is Guid Then
                v = v.ToString
            ElseIf TypeOf v Is String AndAlso c.TarihDegiskenler.Contains(ad) Then
                v = If(TarihMetni(v), v)
            End If
            k.Parameters.Add(New SqliteParameter("@" & ad.TrimStart("@"c).ToLowerInvariant, v))
        Next
        Return k
    End Function

    Function Deger(t As List(Of Tok)) As Object
        Using k = Komut(Cevir(t, Me))
            Dim v = k.ExecuteScalar
            Return If(v, DBNull.Value)
        End Using
    End Function

    Sub Ata(ad As String, tip As String, deger As Object)
        ' The declared type is recorded, but the value is stored as given. So DECLARE @n int = 1.7
        ' keeps 1.7 here, where SQL Server converts it to 1.
        Degiskenler(ad) = deger
        If tip IsNot Nothing Then DegiskenTipleri(ad) = tip
    End Sub

    Function Oku(r As SqliteDataReader, i As Integer) As Object
        Try
            Return r.GetValue(i)
        Catch ex As Exception
            Try
                Return r.GetString(i)
            Catch ex2 As Exception
                Return DBNull.Value
            End Try
        End Try
    End Function

    Sub Basit(t As List(Of Tok), sonuc As List(Of Sonuc))
        Dim ilk = t(0).U
        Select Case ilk
            Case "SET"
                If t.Count > 2 AndAlso t(1).Tur = TokTur.Degisken AndAlso t(2).U = "=" Then
                    Ata(t(1).Deger, Nothing, Deger(Secim(t.GetRange(3, t.Count - 3))))
                ElseIf t.Count > 2 AndAlso t(1).U = "NOCOUNT" Then
                    NoCount = t(2).U = "ON"
                End If
                Return
            Case "DECLARE"
                For Each g In Bol(t, 1, t.Count - 1)
                    Dim e = g.FindIndex(Function(x) x.U = "=")
                    Dim tip = String.Join(" ", g.GetRange(1, If(e < 0, g.Count, e) - 1).Where(Function(x) x.U <> "AS").Select(Function(x) x.Deger))
                    Ata(g(0).Deger, tip, If(e < 0, DBNull.Value, Deger(Secim(g.GetRange(e + 1, g.Count - e - 1)))))
                Next
                Return
            ' Here USE does not switch the database, PRINT sends no message and RETURN does not
            ' end the batch; SQL Server does all three.
            Case "USE", "PRINT", "GO", "RETURN"
                Return
            ' A BEGIN inside an open transaction is ignored rather than nested, so one COMMIT ends
            ' it. A COMMIT or ROLLBACK with no open transaction is ignored, where SQL Server
            ' raises an error.
            Case "BEGIN", "COMMIT", "ROLLBACK"
                If ilk = "BEGIN" Then
                    IslemBaslat(sonuc)
                ElseIf IslemVar Then
                    IslemBitir(ilk = "COMMIT", sonuc)
                End If
                Return
            Case "CREATE"
                If t.Count > 1 AndAlso t(1).U = "TABLE" Then
                    For Each s In TabloCevir(t, Me)
                        Yap(s)
                    Next
                    SemaSurum += 1
                    Return
                End If
        End Select
        If ilk = "SELECT" AndAlso t.Count > 2 AndAlso t(1).Tur = TokTur.Degisken AndAlso t(2).U = "=" Then
            SecerekAta(t)
            Return
        End If
        Dim c = Cevir(t, Me)
        Using k = Komut(c)
            If ilk = "SELECT" Then
                Using r = k.ExecuteReader
                    Dim n = r.FieldCount
                    Dim kolonlar As New List(Of Kolon)
                    Dim bildirilen(n - 1) As String
                    For i = 0 To n - 1
                        kolonlar.Add(New Kolon With {.Ad = r.GetName(i)})
                        bildirilen(i) = r.GetDataTypeName(i)
                    Next
                    Dim satirlar As New List(Of Object())
                    While r.Read
                        Dim s(n - 1) As Object
                        For i = 0 To n - 1
                            s(i) = Oku(r, i)
                        Next
                        satirlar.Add(s)
                    End While
                    KolonTipleri(t, kolonlar, bildirilen, satirlar)
                    For Each s In satirlar
                        For i = 0 To n - 1
                            s(i) = kolonlar(i).Donustur(s(i))
                        Next
                    Next
                    sonuc.Add(New Sonuc With {.Kolonlar = kolonlar, .Satirlar = satirlar, .Sayi = satirlar.Count, .Komut = &HC1})
                End Using
            Else
                Dim sayi = k.ExecuteNonQuery
                Select Case ilk
                    Case "INSERT", "UPDATE", "DELETE"
                        sonuc.Add(New Sonuc With {.Sayi = sayi, .Komut = If(ilk = "INSERT", &HC3, If(ilk = "DELETE", &HC4, &HC5))})
                        If ilk = "INSERT" Then
                            Dim j = If(t.Count > 1 AndAlso t(1).U = "INTO", 2, 1)
                            If j + 3 < t.Count AndAlso t(j + 1).U = "." AndAlso t(j + 2).U = "." Then j += 3
                            If j + 2 < t.Count AndAlso t(j + 1).U = "." Then j += 2
                            If j + 2 < t.Count AndAlso t(j + 1).U = "." Then j += 2
                            SemaYukle()
                            If Kimlikler.Contains(t(j).Deger) Then
                                Using s As New SqliteCommand("SELECT last_insert_rowid()", Bag)
                                    ' The identity is read only when the target table was created
                                    ' with AUTOINCREMENT. SCOPE_IDENTITY and @@IDENTITY both give
                                    ' this one value, even in later batches, while SQL Server's
                                    ' SCOPE_IDENTITY covers only the current scope.
                                    SonKimlik = Convert.ToDecimal(s.ExecuteScalar)
                                End Using
                            End If
                        End If
                    Case "DROP", "ALTER"
                        SemaSurum += 1
                End Select
            End If
        End Using
    End Sub

    Function Secim(ifade As List(Of Tok)) As List(Of Tok)
        Dim l As New List(Of Tok) From {New Tok(TokTur.Kelime, "SELECT")}
        l.AddRange(ifade)
        Return l
    End Function

    ''' <summary>SELECT @a = x, @b = y FROM ...: each row in turn sets the variables, so the last row stays.</summary>
    Sub SecerekAta(t As List(Of Tok))
        Dim ogeler = SecimListesi(t)
        Dim adlar As New List(Of String)
        Dim yeni As New List(Of Tok) From {t(0)}
        For Each g In ogeler
            If yeni.Count > 1 Then yeni.Add(Ham(","))
            adlar.Add(g(0).Deger)
            yeni.AddRange(g.GetRange(2, g.Count - 2))
        Next
        Dim d = 0, e = 1
        While e < t.Count
            If t(e).U = "(" Then d += 1
            If t(e).U = ")" Then d -= 1
            If d = 0 AndAlso (t(e).U = "FROM" OrElse t(e).U = "WHERE" OrElse t(e).U = "ORDER") Then Exit While
            e += 1
        End While
        yeni.AddRange(t.GetRange(e, t.Count - e))
        Using k = Komut(Cevir(yeni, Me)), r = k.ExecuteReader
            While r.Read
                For i = 0 To adlar.Count - 1
                    Degiskenler(adlar(i)) = Oku(r, i)
                Next
            End While
        End Using
    End Sub

    ''' <summary>Column types: the declared column type, else what the select list shows, else the values.</summary>
    Sub KolonTipleri(t As List(Of Tok), kolonlar As List(Of Kolon), bildirilen() As String, satirlar As List(Of Object()))
        Dim ogeler = SecimListesi(t)
        Dim n = kolonlar.Count
        Dim yildiz = ogeler.FindIndex(Function(g) g.Count > 0 AndAlso g(g.Count - 1).U = "*")
        Dim yildizSayi = If(yildiz < 0, 0, n - ogeler.Count + 1)
        For i = 0 To n - 1
            Dim k = kolonlar(i)
            Dim oi = If(yildiz < 0 OrElse i < yildiz, i, If(i < yildiz + yildizSayi, -1, i - yildizSayi + 1))
            Dim g As List(Of Tok) = If(oi >= 0 AndAlso oi < ogeler.Count, ogeler(oi), Nothing)
            If Not String.IsNullOrEmpty(bildirilen(i)) AndAlso k.TipAyarla(bildirilen(i)) Then Continue For
            Dim tip = ""
            If g IsNot Nothing Then
                Dim ifade As List(Of Tok) = Nothing
                Dim takma = TakmaAd(g, ifade)
                tip = IfadeTipi(ifade, Me)
                Dim kolonMu = ifade.Count = 1 AndAlso ifade(0).Tur = TokTur.Kelime OrElse (ifade.Count = 3 AndAlso ifade(1).U = ".")
                If takma Is Nothing AndAlso Not kolonMu Then k.Ad = ""
            End If
            If tip = "" OrElse Not k.TipAyarla(tip) Then k.DegerdenAyarla(satirlar, i)
        Next
    End Sub

    ' ---------- transactions ----------

    Public Sub IslemBaslat(sonuc As List(Of Sonuc))
        If IslemVar Then Return
        For Each a In Eklenecek.ToList
            Ekle(a)
        Next
        Eklenecek.Clear()
        Yap("BEGIN IMMEDIATE")
        IslemVar = True
        IslemNo += 1
        sonuc.Add(New Sonuc With {.IslemTuru = 8, .Tanimlayici = IslemNo})
    End Sub

    Public Sub IslemBitir(onay As Boolean, sonuc As List(Of Sonuc))
        If Not IslemVar Then Return
        IslemVar = False
        Try
            Yap(If(onay, "COMMIT", "ROLLBACK"))
        Finally
            sonuc.Add(New Sonuc With {.IslemTuru = If(onay, 9, 10), .Tanimlayici = IslemNo})
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If IslemVar Then Yap("ROLLBACK")
        Catch
        End Try
        Bag.Dispose()
    End Sub
End Class
