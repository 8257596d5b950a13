' Stands in for SQL Server: reads the T-SQL the program sends and turns each statement into SQLite.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Public Enum TokTur
    Kelime
    Metin
    Sayi
    Degisken
    Isaret
End Enum

Public Class Tok
    Public Tur As TokTur
    Public Deger As String
    Public Tirnakli As Boolean
    Public Sub New(t As TokTur, d As String, Optional q As Boolean = False)
        Tur = t : Deger = d : Tirnakli = q
    End Sub
    ''' <summary>Keyword or punctuation as written, upper case; empty for names in brackets and values.</summary>
    Public ReadOnly Property U As String
        Get
            If Tur = TokTur.Isaret Then Return Deger
            If Tur = TokTur.Kelime AndAlso Not Tirnakli Then Return Deger.ToUpperInvariant
            Return ""
        End Get
    End Property
    ''' <summary>Name upper case, bracketed or not.</summary>
    Public ReadOnly Property W As String
        Get
            Return If(Tur = TokTur.Kelime, Deger.ToUpperInvariant, "")
        End Get
    End Property
    Public Function Sql() As String
        Select Case Tur
            Case TokTur.Metin : Return "'" & Deger.Replace("'", "''") & "'"
            Case TokTur.Degisken : Return "@" & Deger.TrimStart("@"c).ToLowerInvariant
            Case TokTur.Kelime
                If Tirnakli OrElse Not Regex.IsMatch(Deger, "^[A-Za-z_][A-Za-z0-9_]*$") Then Return """" & Deger.Replace("""", """""") & """"
        End Select
        Return Deger
    End Function
End Class

''' <summary>One statement, an IF with its branches, or a BEGIN ... END block.</summary>
Public Class Ifade
    Public Toks As List(Of Tok)
    Public Kosul As List(Of Tok)
    Public Ise, Degilse As Ifade
    Public Alt As List(Of Ifade)
End Class

''' <summary>A statement turned into SQLite, with the variables it reads.</summary>
Public Class Cevrilmis
    Public Sql As String
    Public Degiskenler As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public TarihDegiskenler As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
End Class

Public Module TSql
    ReadOnly Ipuclari As New HashSet(Of String) From {"NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READUNCOMMITTED", "READPAST", "TABLOCK", "TABLOCKX", "XLOCK", "PAGLOCK", "NOWAIT", "INDEX"}
    ReadOnly Baslar As New HashSet(Of String) From {"SELECT", "INSERT", "UPDATE", "DELETE", "DECLARE", "SET", "IF", "BEGIN", "CREATE", "DROP", "ALTER", "USE", "PRINT", "RETURN", "EXEC", "EXECUTE", "TRUNCATE", "COMMIT", "ROLLBACK", "ELSE", "END", "WHILE"}
    ReadOnly TarihDeseni As New Regex("^\d{4}-\d{2}-\d{2}([ T]\d{2}:\d{2}(:\d{2}(\.\d{1,7})?)?)?$")

    Public Function Ayir(s As String) As List(Of Tok)
        Dim l As New List(Of Tok), i = 0, n = s.Length
        While i < n
            Dim c = s(i)
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso i + 1 < n AndAlso s(i + 1) = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
            ElseIf c = "/"c AndAlso i + 1 < n AndAlso s(i + 1) = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso s(i + 1) = "'"c) Then
                If c <> "'"c Then i += 1
                Dim sb As New StringBuilder
                i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then
                            sb.Append("'"c) : i += 2 : Continue While
                        End If
                        Exit While
                    End If
                    sb.Append(s(i)) : i += 1
                End While
                i += 1
                l.Add(New Tok(TokTur.Metin, sb.ToString))
            ElseIf c = "["c OrElse c = """"c Then
                Dim e = s.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                If e < 0 Then e = n
                l.Add(New Tok(TokTur.Kelime, s.Substring(i + 1, e - i - 1), True))
                i = e + 1
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(s(i + 1))) Then
                Dim b = i
                While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                l.Add(New Tok(TokTur.Sayi, s.Substring(b, i - b)))
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "@"c Then
                Dim b = i
                i += 1
                While i < n AndAlso (Char.IsLetterOrDigit(s(i)) OrElse "_@#$".IndexOf(s(i)) >= 0) : i += 1 : End While
                l.Add(New Tok(If(c = "@"c, TokTur.Degisken, TokTur.Kelime), s.Substring(b, i - b)))
            Else
                Dim iki = If(i + 1 < n, s.Substring(i, 2), "")
                If iki = "<=" OrElse iki = ">=" OrElse iki = "<>" OrElse iki = "!=" OrElse iki = "||" Then
                    l.Add(New Tok(TokTur.Isaret, iki)) : i += 2
                Else
                    l.Add(New Tok(TokTur.Isaret, c.ToString)) : i += 1
                End If
            End If
        End While
        Return l
    End Function

    Public Function Ham(s As String) As Tok
        Return New Tok(TokTur.Isaret, s)
    End Function

    ''' <summary>Index of the ")" that closes the "(" at i.</summary>
    Public Function Kapa(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).U = "(" Then d += 1
            If t(j).U = ")" Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return t.Count - 1
    End Function

    Function Ac(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To 0 Step -1
            If t(j).U = ")" Then d += 1
            If t(j).U = "(" Then
                d -= 1
                If d = 0 Then Return j
            End If
        Next
        Return 0
    End Function

    ''' <summary>Splits a[b..c] at the commas outside parentheses.</summary>
    Public Function Bol(t As List(Of Tok), b As Integer, c As Integer, Optional ayrac As String = ",") As List(Of List(Of Tok))
        Dim l As New List(Of List(Of Tok)), cur As New List(Of Tok), d = 0
        For j = b To c
            Dim u = t(j).U
            If u = "(" Then d += 1
            If u = ")" Then d -= 1
            If d = 0 AndAlso u = ayrac Then
                l.Add(cur) : cur = New List(Of Tok)
            Else
                cur.Add(t(j))
            End If
        Next
        If cur.Count > 0 Then l.Add(cur)
        Return l
    End Function

    ' ---------- statements of a batch ----------

    Public Class Ayristirici
        ReadOnly t As List(Of Tok)
        Dim i As Integer
        Public Sub New(toks As List(Of Tok))
            t = toks
        End Sub
        Public Function Blok(sonaKadar As Boolean) As List(Of Ifade)
            Dim l As New List(Of Ifade)
            While i < t.Count
                If t(i).U = ";" Then i += 1 : Continue While
                If sonaKadar AndAlso t(i).U = "END" Then i += 1 : Exit While
                l.Add(Tek())
            End While
            Return l
        End Function
        Function Tek() As Ifade
            While i < t.Count AndAlso t(i).U = ";" : i += 1 : End While
            If i >= t.Count Then Return New Ifade With {.Alt = New List(Of Ifade)}
            Dim u = t(i).U
            If u = "BEGIN" AndAlso Not (i + 1 < t.Count AndAlso (t(i + 1).U = "TRAN" OrElse t(i + 1).U = "TRANSACTION")) Then
                i += 1
                Return New Ifade With {.Alt = Blok(True)}
            End If
            If u = "IF" Then
                i += 1
                Dim f As New Ifade With {.Kosul = Topla()}
                f.Ise = Tek()
                While i < t.Count AndAlso t(i).U = ";" : i += 1 : End While
                If i < t.Count AndAlso t(i).U = "ELSE" Then
                    i += 1
                    f.Degilse = Tek()
                End If
                Return f
            End If
            Return New Ifade With {.Toks = Topla()}
        End Function
        Function Topla() As List(Of Tok)
            Dim l As New List(Of Tok), d = 0, cs = 0
            Dim ilk = t(i).U
            While i < t.Count
                Dim u = t(i).U
                If d = 0 AndAlso cs = 0 AndAlso l.Count > 0 Then
                    If u = ";" Then Exit While
                    If Baslar.Contains(u) AndAlso Not Devam(l, u, ilk) Then Exit While
                End If
                If u = "(" Then d += 1
                If u = ")" Then d -= 1
                If u = "CASE" Then cs += 1
                If u = "END" AndAlso cs > 0 Then cs -= 1
                l.Add(t(i)) : i += 1
            End While
            Return l
        End Function
        Shared Function Devam(l As List(Of Tok), u As String, ilk As String) As Boolean
            Dim onceki = l(l.Count - 1).U
            Select Case u
                Case "SELECT"
                    If onceki = "UNION" OrElse onceki = "ALL" OrElse onceki = "EXCEPT" OrElse onceki = "INTERSECT" Then Return True
                    Return ilk = "INSERT" AndAlso Not l.Exists(Function(x) x.U = "SELECT" OrElse x.U = "VALUES")
                Case "SET" : Return ilk = "UPDATE"
                Case "IF" : Return onceki = "TABLE" OrElse onceki = "INDEX" OrElse onceki = "VIEW"
                Case "DROP" : Return ilk = "ALTER"
            End Select
            Return False
        End Function
    End Class

    ' ---------- rewriting ----------

    Function MetinTipi(tip As String) As Boolean
        tip = tip.ToLowerInvariant
        Return tip.Contains("char") OrElse tip.Contains("text")
    End Function

    Function TarihTipi(tip As String) As Boolean
        tip = tip.ToLowerInvariant
        Return tip.Contains("date") OrElse tip = "smalldatetime"
    End Function

    ''' <summary>Normalises a date to the stored text form 'yyyy-MM-dd HH:mm:ss.fff'; Nothing when it is no date.</summary>
    Public Function TarihMetni(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Dim s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim
        If s = "" Then Return "1900-01-01 00:00:00.000"
        Dim d As DateTime
        ' dd.MM.yyyy is accepted whatever the language or date-format setting, while SQL Server
        ' reads day and month order from those settings.
        Dim bicimler = {"yyyyMMdd", "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd HH:mm:ss", "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss"}
        If DateTime.TryParseExact(s, bicimler, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        Return Nothing
    End Function

    ''' <summary>True when the nearest name before t(i) in the same comparison is a date column.</summary>
    Function TarihBaglami(t As List(Of Tok), i As Integer, o As Oturum) As Boolean
        For j = i - 1 To Math.Max(0, i - 5) Step -1
            Dim u = t(j).U
            If t(j).Tur = TokTur.Kelime AndAlso Not (u = "BETWEEN" OrElse u = "AND") Then Return TarihTipi(o.KolonTipi(t(j).Deger))
            If Not (u = "=" OrElse u = "<" OrElse u = ">" OrElse u = "<=" OrElse u = ">=" OrElse u = "<>" OrElse u = "!=" OrElse u = "BETWEEN" OrElse u = "AND" OrElse t(j).Tur = TokTur.Metin OrElse t(j).Tur = TokTur.Degisken) Then Return False
        Next
        Return False
    End Function

    Function SolBas(t As List(Of Tok), e As Integer) As Integer
        If e < 0 Then Return 0
        If t(e).U = ")" Then
            Dim p = Ac(t, e)
            If p > 0 AndAlso t(p - 1).Tur = TokTur.Kelime AndAlso Not Baslar.Contains(t(p - 1).U) AndAlso t(p - 1).U <> "IN" AndAlso t(p - 1).U <> "EXISTS" Then Return p - 1
            Return p
        End If
        If t(e).U = "END" Then
            Dim d = 0
            For j = e To 0 Step -1
                If t(j).U = "END" Then d += 1
                If t(j).U = "CASE" Then d -= 1
                If d = 0 Then Return j
            Next
        End If
        If e >= 2 AndAlso t(e - 1).U = "." Then Return SolBas(t, e - 2)
        Return e
    End Function

    Function SagSon(t As List(Of Tok), s As Integer) As Integer
        If s >= t.Count Then Return t.Count - 1
        If t(s).U = "(" Then Return Kapa(t, s)
        If t(s).U = "CASE" Then
            Dim d = 0
            For j = s To t.Count - 1
                If t(j).U = "CASE" Then d += 1
                If t(j).U = "END" Then d -= 1
                If d = 0 Then Return j
            Next
        End If
        If t(s).Tur = TokTur.Kelime AndAlso s + 1 < t.Count AndAlso t(s + 1).U = "(" Then Return Kapa(t, s + 1)
        If t(s).Tur = TokTur.Kelime AndAlso s + 2 < t.Count AndAlso t(s + 1).U = "." Then Return SagSon(t, s + 2)
        Return s
    End Function

    ''' <summary>True when the operand t(a..b) is text, so a "+" next to it joins strings.</summary>
    Function MetinMi(t As List(Of Tok), a As Integer, b As Integer, o As Oturum) As Boolean
        If a > b Then Return False
        Dim u = t(a).U
        If a = b OrElse (b = a + 2 AndAlso t(a + 1).U = ".") Then
            Select Case t(b).Tur
                Case TokTur.Metin : Return True
                Case TokTur.Kelime : Return MetinTipi(o.KolonTipi(t(b).Deger))
                Case TokTur.Degisken : Return MetinTipi(o.DegiskenTipi(t(b).Deger))
            End Select
            Return False
        End If
        Select Case u
            Case "CAST"
                Dim k = Bol(t, a + 2, b - 1, "AS")
                Return k.Count > 1 AndAlso k(k.Count - 1).Count > 0 AndAlso MetinTipi(k(k.Count - 1)(0).Deger)
            Case "IFNULL", "ISNULL", "COALESCE"
                Dim k = Bol(t, a + 2, b - 1)
                Return k.Count > 0 AndAlso IfadeMetinMi(k(0), o)
            Case "UPPER", "LOWER", "LTRIM", "RTRIM", "TRIM", "SUBSTRING", "SUBSTR", "REPLACE", "LEFT", "RIGHT", "STR"
                Return True
            Case "("
                Return IfadeMetinMi(t.GetRange(a + 1, b - a - 1), o)
            Case "CASE"
                Dim j = t.FindIndex(a, Function(x) x.U = "THEN")
                Return j > 0 AndAlso j < b AndAlso MetinMi(t, j + 1, SagSon(t, j + 1), o)
        End Select
        Return False
    End Function

    Function IfadeMetinMi(t As List(Of Tok), o As Oturum) As Boolean
        If t.Count = 0 Then Return False
        If t(0).U = "SELECT" Then Return MetinTipi(SecimTipi(t, o))
        Dim i = 0
        While i < t.Count
            Dim s = SagSon(t, i)
            If MetinMi(t, i, s, o) Then Return True
            i = s + 1
            If i < t.Count AndAlso t(i).U <> "+" Then Return False
            i += 1
        End While
        Return False
    End Function

    ''' <summary>Gives the SQLite text of one T-SQL statement.</summary>
    Public Function Cevir(t0 As List(Of Tok), o As Oturum) As Cevrilmis
        Dim t As New List(Of Tok)(t0)
        Dim c As New Cevrilmis
        Dim i = 0
        ' Table hints and database prefixes.
        While i < t.Count
            ' Table hints such as NOLOCK are removed and change nothing here, since SQLite locks
            ' the whole database file.
            If t(i).U = "WITH" AndAlso i + 2 < t.Count AndAlso t(i + 1).U = "(" AndAlso Ipuclari.Contains(t(i + 2).U) Then
                t.RemoveRange(i, Kapa(t, i + 1) - i + 1)
                Continue While
            End If
            If t(i).Tur = TokTur.Kelime AndAlso i + 3 < t.Count AndAlso t(i + 1).U = "." Then
                If t(i + 2).U = "." Then
                    t(i) = New Tok(TokTur.Kelime, o.SemaAdi(t(i).Deger))
                    t.RemoveAt(i + 2)
                ElseIf t(i + 2).W = "DBO" AndAlso i + 4 < t.Count AndAlso t(i + 3).U = "." Then
                    t(i) = New Tok(TokTur.Kelime, o.SemaAdi(t(i).Deger))
                    t.RemoveRange(i + 2, 2)
                End If
            End If
            If t(i).W = "DBO" AndAlso i + 1 < t.Count AndAlso t(i + 1).U = "." AndAlso (i = 0 OrElse t(i - 1).U <> ".") Then
                t.RemoveRange(i, 2)
                Continue While
            End If
            i += 1
        End While
        ' TOP n becomes LIMIT n at the end of its SELECT.
        i = 0
        While i < t.Count
            If t(i).U = "TOP" AndAlso i > 0 AndAlso (t(i - 1).U = "SELECT" OrElse t(i - 1).U = "DISTINCT") Then
                Dim son = If(t(i + 1).U = "(", Kapa(t, i + 1), i + 1)
                Dim sayi = t.GetRange(i + 1, son - i)
                t.RemoveRange(i, son - i + 1)
                Dim d = 0, j = i
                While j < t.Count
                    Dim u = t(j).U
                    If u = "(" Then d += 1
                    If u = ")" Then
                        If d = 0 Then Exit While
                        d -= 1
                    End If
                    If d = 0 AndAlso (u = ";" OrElse u = "UNION") Then Exit While
                    j += 1
                End While
                t.InsertRange(j, sayi)
                t.Insert(j, Ham("LIMIT"))
                Continue While
            End If
            i += 1
        End While
        ' Functions.
        i = 0
        While i < t.Count
            Dim sonraki = If(i + 1 < t.Count, t(i + 1).U, "")
            Select Case If(sonraki = "(", t(i).U, "")
                Case "ISNULL" : t(i) = Ham("IFNULL")
                ' SQLite's length counts trailing spaces, which SQL Server's LEN leaves out.
                Case "LEN" : t(i) = Ham("length")
                Case "GETDATE"
                    t.RemoveRange(i, 3)
                    t.Insert(i, Ham("strftime('%Y-%m-%d %H:%M:%f','now','localtime')"))
                Case "SCOPE_IDENTITY"
                    t.RemoveRange(i, 3)
                    t.Insert(i, Ham(If(TypeOf o.SonKimlik Is DBNull, "NULL", o.SonKimlik.ToString)))
                Case "CONVERT"
                    Dim k = Kapa(t, i + 1)
                    ' A third CONVERT argument, the style, is dropped, so formats that SQL Server
                    ' picks by style, such as dd.mm.yyyy for 104, are not applied.
                    Dim p = Bol(t, i + 2, k - 1)
                    Dim yeni As New List(Of Tok) From {New Tok(TokTur.Kelime, "CAST"), Ham("(")}
                    yeni.AddRange(p(1)) : yeni.Add(New Tok(TokTur.Kelime, "AS")) : yeni.AddRange(p(0)) : yeni.Add(Ham(")"))
                    t.RemoveRange(i, k - i + 1)
                    t.InsertRange(i, yeni)
                    Continue While
                Case "CAST"
                    Dim k = Kapa(t, i + 1)
                    Dim asi = -1, d = 0
                    For j = i + 1 To k
                        If t(j).U = "(" Then d += 1
                        If t(j).U = ")" Then d -= 1
                        If d = 1 AndAlso t(j).U = "AS" Then asi = j
                    Next
                    If asi > 0 Then
                        For j = asi To k
                            If t(j).U = "MAX" Then t(j) = Ham("8000")
                        Next
                        If TarihTipi(t(asi + 1).Deger) Then
                            ' A CAST to any date type keeps the full date-and-time text, so CAST(x
                            ' AS date) still carries the time part that SQL Server drops. Text
                            ' that is no date passes through unchanged instead of raising a
                            ' conversion error.
                            t.RemoveRange(asi, k - asi)
                            t(i) = Ham("TDSTARIH")
                        End If
                    End If
            End Select
            If t(i).Tur = TokTur.Degisken AndAlso t(i).Deger.ToUpperInvariant = "@@IDENTITY" Then t(i) = Ham(If(TypeOf o.SonKimlik Is DBNull, "NULL", o.SonKimlik.ToString))
            i += 1
        End While
        ' "+" between strings joins them.
        For i = 0 To t.Count - 1
            If t(i).U <> "+" Then Continue For
            Dim artilar As New List(Of Integer)
            Dim metin = False
            Dim sol = SolBas(t, i - 1)
            metin = MetinMi(t, sol, i - 1, o)
            Dim j = i
            While j < t.Count AndAlso t(j).U = "+"
                artilar.Add(j)
                Dim son = SagSon(t, j + 1)
                If MetinMi(t, j + 1, son, o) Then metin = True
                j = son + 1
            End While
            If metin Then
                For Each a In artilar
                    t(a) = Ham("||")
                Next
            End If
        Next
        ' Dates, variables and the last touches.
        For i = 0 To t.Count - 1
            If t(i).Tur = TokTur.Metin Then
                Dim v = t(i).Deger
                ' An eight-digit string is read as a date only right after a date column in a
                ' comparison, while SQL Server converts it wherever a date is expected.
                If TarihDeseni.IsMatch(v) OrElse (Regex.IsMatch(v, "^\d{8}$") AndAlso TarihBaglami(t, i, o)) Then
                    Dim n = TarihMetni(v)
                    If n IsNot Nothing Then t(i) = New Tok(TokTur.Metin, n)
                End If
            ElseIf t(i).Tur = TokTur.Degisken Then
                c.Degiskenler.Add(t(i).Deger)
                If TarihBaglami(t, i, o) Then c.TarihDegiskenler.Add(t(i).Deger)
            End If
        Next
        If t.Count > 1 AndAlso t(0).U = "INSERT" AndAlso t(1).U <> "INTO" Then t.Insert(1, Ham("INTO"))
        If t.Count > 4 AndAlso t(0).U = "ALTER" AndAlso t(3).U = "ADD" AndAlso t(4).U <> "COLUMN" AndAlso t(4).U <> "CONSTRAINT" Then t.Insert(4, Ham("COLUMN"))
        Dim sb As New StringBuilder
        For Each x In t
            sb.Append(x.Sql()).Append(" "c)
        Next
        c.Sql = sb.ToString
        Return c
    End Function

    ''' <summary>CREATE TABLE for SQLite: identity as AUTOINCREMENT, text case-insensitive, and
    ''' triggers that keep dates in the stored text form.</summary>
    Public Function TabloCevir(t0 As List(Of Tok), o As Oturum) As List(Of String)
        Dim t = Ayir(Cevir(t0, o).Sql)
        Dim p = t.FindIndex(Function(x) x.U = "(")
        Dim k = Kapa(t, p)
        Dim ad = t(p - 1).Deger
        Dim sema = If(p >= 4 AndAlso t(p - 2).U = ".", t(p - 3).Deger, "main")
        Dim ogeler = Bol(t, p + 1, k - 1)
        Dim kimlik = ogeler.Exists(Function(g) g.Exists(Function(x) x.U = "IDENTITY"))
        Dim tarihler As New List(Of String), yeni As New List(Of String)
        For Each g In ogeler
            g.RemoveAll(Function(x) x.U = "CLUSTERED" OrElse x.U = "NONCLUSTERED")
            Dim u = g(0).U
            If u = "CONSTRAINT" OrElse u = "PRIMARY" OrElse u = "UNIQUE" OrElse u = "FOREIGN" OrElse u = "CHECK" Then
                If kimlik AndAlso g.Exists(Function(x) x.U = "PRIMARY") Then Continue For
                Dim w = g.FindIndex(Function(x) x.U = "WITH" OrElse x.U = "ON")
                If w > 0 Then g.RemoveRange(w, g.Count - w)
            ElseIf g.Exists(Function(x) x.U = "IDENTITY") Then
                ' IDENTITY(seed, increment) becomes a plain AUTOINCREMENT key, so values start at
                ' 1 and step by 1 whatever seed and increment are given, unlike SQL Server.
                g = New List(Of Tok) From {g(0), Ham("INTEGER PRIMARY KEY AUTOINCREMENT")}
            Else
                Dim tip = If(g.Count > 1, g(1).Deger, "")
                Dim tipSon = If(g.Count > 2 AndAlso g(2).U = "(", Kapa(g, 2), 1)
                If MetinTipi(tip) Then g.Insert(tipSon + 1, Ham("COLLATE NOCASE"))
                If TarihTipi(tip) Then tarihler.Add(g(0).Sql())
                Dim pk = g.FindIndex(Function(x) x.U = "PRIMARY")
                If kimlik AndAlso pk > 0 Then g.RemoveRange(pk, 2)
            End If
            yeni.Add(String.Join(" ", g.Select(Function(x) x.Sql())))
        Next
        Dim l As New List(Of String)
        l.Add("CREATE TABLE " & String.Join(" ", t.GetRange(2, p - 2).Select(Function(x) x.Sql())) & " (" & String.Join(", ", yeni) & ")")
        If tarihler.Count > 0 Then
            Dim ta = """" & ad & """"
            Dim atama = String.Join(", ", tarihler.Select(Function(x) x & "=TDSTARIH(" & x & ")"))
            Dim kosul = String.Join(" OR ", tarihler.Select(Function(x) "NEW." & x & " IS NOT TDSTARIH(NEW." & x & ")"))
            l.Add("CREATE TRIGGER " & sema & ".""" & ad & "_tarih_i"" AFTER INSERT ON " & ta & " WHEN " & kosul & " BEGIN UPDATE " & ta & " SET " & atama & " WHERE rowid=NEW.rowid; END")
            l.Add("CREATE TRIGGER " & sema & ".""" & ad & "_tarih_u"" AFTER UPDATE OF " & String.Join(",", tarihler) & " ON " & ta & " WHEN " & kosul & " BEGIN UPDATE " & ta & " SET " & atama & " WHERE rowid=NEW.rowid; END")
        End If
        Return l
    End Function

    ' ---------- result column types ----------

    ''' <summary>The select list of the statement's outer SELECT, one token list per item.</summary>
    Public Function SecimListesi(t As List(Of Tok)) As List(Of List(Of Tok))
        Dim s = t.FindIndex(Function(x) x.U = "SELECT")
        If s < 0 Then Return New List(Of List(Of Tok))
        Dim b = s + 1
        If b < t.Count AndAlso t(b).U = "DISTINCT" Then b += 1
        If b < t.Count AndAlso t(b).U = "TOP" Then b = If(t(b + 1).U = "(", Kapa(t, b + 1), b + 1) + 1
        Dim d = 0, e = b
        While e < t.Count
            If t(e).U = "(" Then d += 1
            If t(e).U = ")" Then d -= 1
            If d = 0 AndAlso (t(e).U = "FROM" OrElse t(e).U = "UNION" OrElse t(e).U = "ORDER" OrElse t(e).U = "WHERE") Then Exit While
            e += 1
        End While
        Return Bol(t, b, e - 1)
    End Function

    ''' <summary>Splits "expr AS name" / "expr name"; returns the alias or Nothing.</summary>
    Public Function TakmaAd(g As List(Of Tok), ByRef ifade As List(Of Tok)) As String
        ifade = g
        Dim n = g.Count
        If n >= 3 AndAlso g(n - 2).U = "AS" AndAlso g(n - 1).Tur = TokTur.Kelime Then
            ifade = g.GetRange(0, n - 2) : Return g(n - 1).Deger
        End If
        If n >= 2 AndAlso g(n - 1).Tur = TokTur.Kelime AndAlso g(n - 2).U <> "." AndAlso g(n - 1).U <> "END" AndAlso g(n - 1).U <> "NULL" AndAlso
            (g(n - 2).U = ")" OrElse g(n - 2).Tur <> TokTur.Isaret) AndAlso g(n - 2).U <> "ELSE" Then
            ifade = g.GetRange(0, n - 1) : Return g(n - 1).Deger
        End If
        If n >= 3 AndAlso g(1).U = "=" AndAlso g(0).Tur = TokTur.Kelime Then
            ifade = g.GetRange(2, n - 2) : Return g(0).Deger
        End If
        Return Nothing
    End Function

    Function SecimTipi(t As List(Of Tok), o As Oturum) As String
        Dim l = SecimListesi(t)
        If l.Count = 0 Then Return ""
        Dim ifade As List(Of Tok) = Nothing
        TakmaAd(l(0), ifade)
        Return IfadeTipi(ifade, o)
    End Function

    ''' <summary>The SQL Server type of an expression, as far as the statement shows it; "" when unknown.</summary>
    Public Function IfadeTipi(g As List(Of Tok), o As Oturum) As String
        If g.Count = 0 Then Return ""
        Dim n = g.Count
        If n = 1 OrElse (n = 3 AndAlso g(1).U = ".") Then
            Dim x = g(n - 1)
            Select Case x.Tur
                Case TokTur.Metin : Return "varchar"
                Case TokTur.Sayi : Return If(x.Deger.Contains("."), "numeric(38," & (x.Deger.Length - x.Deger.IndexOf("."c) - 1) & ")", "int")
                Case TokTur.Degisken : Return If(x.Deger.ToUpperInvariant = "@@IDENTITY", "numeric(38,0)", o.DegiskenTipi(x.Deger))
                Case TokTur.Kelime : Return If(x.U = "NULL", "", o.KolonTipi(x.Deger))
            End Select
            Return ""
        End If
        Dim u = g(0).U
        Dim tek = SagSon(g, 0) = n - 1
        If tek AndAlso n > 2 AndAlso g(1).U = "(" Then
            Dim ic = Bol(g, 2, n - 2)
            Select Case u
                Case "CAST"
                    Dim k = Bol(g, 2, n - 2, "AS")
                    If k.Count > 1 Then Return String.Join("", k(k.Count - 1).Select(Function(x) x.Deger))
                Case "CONVERT" : Return String.Join("", ic(0).Select(Function(x) x.Deger))
                Case "COUNT", "LEN", "DATALENGTH", "CHARINDEX", "YEAR", "MONTH", "DAY" : Return "int"
                Case "SUM", "MIN", "MAX", "AVG", "ROUND", "ABS"
                    Dim tp = IfadeTipi(ic(0), o)
                    If u = "SUM" AndAlso tp.StartsWith("bit") Then Return "int"
                    Return tp
                Case "ISNULL", "IFNULL", "COALESCE"
                    For Each a In ic
                        Dim tp = IfadeTipi(a, o)
                        If tp <> "" Then Return tp
                    Next
                Case "GETDATE" : Return "datetime"
                Case "SCOPE_IDENTITY" : Return "numeric(38,0)"
                Case "UPPER", "LOWER", "LTRIM", "RTRIM", "SUBSTRING", "REPLACE", "LEFT", "RIGHT" : Return "varchar"
            End Select
            Return ""
        End If
        If tek AndAlso u = "(" Then
            Dim ic = g.GetRange(1, n - 2)
            Return If(ic.Count > 0 AndAlso ic(0).U = "SELECT", SecimTipi(ic, o), IfadeTipi(ic, o))
        End If
        If tek AndAlso u = "CASE" Then
            Dim j = g.FindIndex(Function(x) x.U = "THEN")
            If j > 0 Then Return IfadeTipi(g.GetRange(j + 1, SagSon(g, j + 1) - j), o)
            Return ""
        End If
        ' Arithmetic or joined strings.
        If IfadeMetinMi(g, o) Then Return "varchar"
        Dim sonuc = "", i = 0
        While i < n
            Dim s = SagSon(g, i)
            Dim tp = IfadeTipi(g.GetRange(i, s - i + 1), o).ToLowerInvariant
            If tp.StartsWith("float") OrElse tp.StartsWith("real") Then
                sonuc = "float"
            ElseIf (tp.StartsWith("dec") OrElse tp.StartsWith("num") OrElse tp.Contains("money")) AndAlso sonuc <> "float" Then
                sonuc = tp
            ElseIf tp.Contains("int") AndAlso sonuc = "" Then
                sonuc = tp
            End If
            i = s + 2
        End While
        Return sonuc
    End Function
End Module
