' Stands in for SQL Server: the TDS 7.4 listener that System.Data.SqlClient talks to.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Numerics
Imports System.Text
Imports System.Threading

''' <summary>
''' Listens on a TCP port and serves each accepted client on its own background thread. Each
''' client's stream goes to TdsBaglanti, which joins TDS packets into messages, dispatches on the
''' message type and sends back a token stream built with Yazici. Batches, RPCs and transaction
''' requests run through an Oturum that is opened for the login's database, so a login must come
''' before them. Okuyucu turns RPC parameter values into objects with a SQL type name. Any failure
''' inside a connection ends it silently and closes the socket.
''' </summary>
Public Class TdsSunucu
    ReadOnly VeriYolu As String
    ReadOnly Port As Integer
    Dim Dinleyici As TcpListener

    Public Sub New(veriYolu As String, Optional port As Integer = 14330)
        Me.VeriYolu = veriYolu
        Me.Port = port
    End Sub

    Public Sub Baslat()
        Directory.CreateDirectory(VeriYolu)
        ' Binds only the loopback address, with a default port of 14330, unlike SQL Server, which
        ' listens on 1433 by default and can accept remote clients.
        Dinleyici = New TcpListener(IPAddress.Loopback, Port)
        Dinleyici.Start()
        Dim th As New Thread(AddressOf Kabul) With {.IsBackground = True}
        th.Start()
    End Sub

    Sub Kabul()
        Try
            While True
                Dim c = Dinleyici.AcceptTcpClient()
                c.NoDelay = True
                Dim th As New Thread(Sub() Hizmet(c)) With {.IsBackground = True}
                th.Start()
            End While
        Catch
        End Try
    End Sub

    Sub Hizmet(c As TcpClient)
        Try
            Using b As New TdsBaglanti(c.GetStream, VeriYolu)
                b.Calis()
            End Using
        Catch
        Finally
            c.Close()
        End Try
    End Sub
End Class

''' <summary>One client connection: reads TDS messages and answers them.</summary>
Class TdsBaglanti
    Implements IDisposable
    ReadOnly Ag As Stream
    ReadOnly VeriYolu As String
    Dim Otr As Oturum
    Dim PaketBoy As Integer = 4096
    Shared ReadOnly Harman As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public Sub New(ag As Stream, veriYolu As String)
        Me.Ag = ag
        Me.VeriYolu = veriYolu
    End Sub

    Function Oku(b() As Byte, n As Integer) As Boolean
        Dim o = 0
        While o < n
            Dim r = Ag.Read(b, o, n - o)
            If r <= 0 Then Return False
            o += r
        End While
        Return True
    End Function

    Function MesajOku(ByRef tip As Byte, ByRef durum As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim bas(7) As Byte
        Do
            If Not Oku(bas, 8) Then Return Nothing
            tip = bas(0)
            durum = durum Or bas(1)
            Dim uz = (CInt(bas(2)) << 8) Or bas(3)
            Dim veri(uz - 9) As Byte
            If uz > 8 AndAlso Not Oku(veri, uz - 8) Then Return Nothing
            ms.Write(veri, 0, uz - 8)
        Loop While (bas(1) And 1) = 0
        Return ms.ToArray
    End Function

    Sub Gonder(veri() As Byte, Optional tip As Byte = 4)
        Dim boy = PaketBoy - 8
        Dim o = 0, no As Byte = 1
        Do
            Dim n = Math.Min(boy, veri.Length - o)
            Dim son = o + n >= veri.Length
            Dim p(n + 7) As Byte
            p(0) = tip : p(1) = If(son, CByte(1), CByte(0))
            p(2) = CByte((n + 8) >> 8) : p(3) = CByte((n + 8) And 255)
            p(6) = no : no = CByte((no + 1) Mod 256)
            Array.Copy(veri, o, p, 8, n)
            Ag.Write(p, 0, p.Length)
            o += n
        Loop While o < veri.Length
        Ag.Flush()
    End Sub

    Public Sub Calis()
        While True
            Dim tip As Byte, durum As Byte
            Dim m = MesajOku(tip, durum)
            If m Is Nothing Then Return
            If (durum And &H18) <> 0 AndAlso Otr IsNot Nothing Then
                Otr.IslemBitir(False, New List(Of Sonuc))
                Otr.NoCount = False
            End If
            Dim y As New Yazici
            Select Case tip
                ' The prelogin reply is fixed and ignores the options the client sent, whereas SQL
                ' Server shapes its answer to the client's request.
                Case &H12 : Gonder(OnGiris())
                    Continue While
                Case &H10 : Giris(m, y)
                Case &H1
                    Dim o = BitConverter.ToInt32(m, 0)
                    Istek(Encoding.Unicode.GetString(m, o, m.Length - o), Nothing, y, False)
                Case &H3 : Rpc(m, y)
                Case &HE : IslemYoneticisi(m, y)
                Case &H6 : y.Done(&HFD, &H20, 0, 0)
                Case Else : y.Hata("Unsupported TDS message " & tip) : y.Done(&HFD, 2, 0, 0)
            End Select
            Gonder(y.ToArray)
        End While
    End Sub

    Function OnGiris() As Byte()
        Dim y As New Yazici
        Dim veri = {New Byte() {15, 0, 7, 208, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim o = veri.Length * 5 + 1
        For i = 0 To veri.Length - 1
            y.B(CByte(i)) : y.B(CByte(o >> 8)) : y.B(CByte(o And 255)) : y.B(0) : y.B(CByte(veri(i).Length))
            o += veri(i).Length
        Next
        y.B(&HFF)
        For Each v In veri
            y.Bytes(v)
        Next
        Return y.ToArray
    End Function

    Sub Giris(m() As Byte, y As Yazici)
        PaketBoy = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(m, 8)))
        Dim ib = BitConverter.ToUInt16(m, 68), cch = BitConverter.ToUInt16(m, 70)
        Dim db = If(cch > 0, Encoding.Unicode.GetString(m, ib, cch * 2), "master")
        Try
            ' No credentials are checked; any login whose database opens succeeds, unlike SQL
            ' Server, which authenticates the user before acknowledging the login.
            Otr = New Oturum(VeriYolu, db)
        Catch ex As Exception
            y.Hata("Cannot open database """ & db & """ requested by the login. " & ex.Message, 4060)
            y.Done(&HFD, 2, 0, 0)
            Return
        End Try
        y.EnvMetin(1, db, "master")
        y.B(&HE3) : y.U16(8) : y.B(7) : y.B(5) : y.Bytes(Harman) : y.B(0)
        Dim ad = "Microsoft SQL Server"
        y.B(&HAD) : y.U16(CUShort(1 + 4 + 1 + ad.Length * 2 + 4)) : y.B(1) : y.Bytes({&H74, 0, 0, 4})
        y.BMetin(ad) : y.Bytes({15, 0, 7, 208})
        y.EnvMetin(4, PaketBoy.ToString, "4096")
        y.Done(&HFD, 0, 0, 0)
    End Sub

    ''' <summary>Runs a batch (or sp_executesql) and writes what it gives; errors end it with an ERROR token.</summary>
    Sub Istek(sql As String, degiskenler As Dictionary(Of String, KeyValuePair(Of Object, String)), y As Yazici, rpc As Boolean)
        Otr.Degiskenler.Clear() : Otr.DegiskenTipleri.Clear()
        If degiskenler IsNot Nothing Then
            For Each d In degiskenler
                Otr.Ata(d.Key, d.Value.Value, d.Value.Key)
            Next
        End If
        Dim sonuc As New List(Of Sonuc)
        Dim hata As Exception = Nothing
        Try
            Otr.Calistir(sql, sonuc)
        Catch ex As Exception
            hata = ex
        End Try
        Dim done = If(rpc, &HFF, &HFD)
        For Each s In sonuc
            If s.IslemTuru > 0 Then
                y.EnvIslem(s.IslemTuru, s.Tanimlayici)
                Continue For
            End If
            If s.Kolonlar IsNot Nothing Then y.Sonuclar(s)
            Dim durum = 1 Or If(Otr.NoCount AndAlso s.Komut <> &HC1, 0, &H10)
            y.Done(done, durum, s.Komut, s.Sayi)
        Next
        If hata IsNot Nothing Then
            Dim mesaj = hata.Message.Replace("SQLite error" & vbCrLf, "").Replace("SQLite error" & vbLf, "").Trim
            y.Hata(mesaj)
        End If
        If rpc Then
            y.B(&H79) : y.I32(0)
            y.Done(&HFE, If(hata Is Nothing, 0, 2), 0, 0)
        Else
            y.Done(&HFD, If(hata Is Nothing, 0, 2), 0, 0)
        End If
    End Sub

    Sub Rpc(m() As Byte, y As Yazici)
        Dim r As New Okuyucu(m)
        r.Pos = BitConverter.ToInt32(m, 0)
        Dim ad = ""
        Dim n = r.U16()
        If n = &HFFFF Then
            ad = If(r.U16() = 10, "sp_executesql", "")
        Else
            ad = Encoding.Unicode.GetString(r.Bytes(n * 2))
        End If
        r.U16()
        Dim prm As New List(Of KeyValuePair(Of String, KeyValuePair(Of Object, String)))
        While r.Pos < m.Length AndAlso m(r.Pos) <> &HFF AndAlso m(r.Pos) <> &H80
            Dim pad = r.BMetin()
            r.B()
            Dim tip As String = Nothing
            Dim v = r.Deger(tip)
            prm.Add(New KeyValuePair(Of String, KeyValuePair(Of Object, String))(pad, New KeyValuePair(Of Object, String)(v, tip)))
        End While
        ' Only sp_executesql runs, and a call to it without parameters, or any other procedure
        ' name, fails with error 2812. SQL Server executes any stored procedure that exists.
        If Not ad.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) OrElse prm.Count = 0 Then
            y.Hata("Could not find stored procedure '" & ad & "'.", 2812)
            y.Done(&HFE, 2, 0, 0)
            Return
        End If
        Dim d As New Dictionary(Of String, KeyValuePair(Of Object, String))(StringComparer.OrdinalIgnoreCase)
        For i = 2 To prm.Count - 1
            d(prm(i).Key) = prm(i).Value
        Next
        Istek(Convert.ToString(prm(0).Value.Key), d, y, True)
    End Sub

    Sub IslemYoneticisi(m() As Byte, y As Yazici)
        Dim r As New Okuyucu(m)
        r.Pos = BitConverter.ToInt32(m, 0)
        Dim tur = r.U16()
        Dim sonuc As New List(Of Sonuc)
        Try
            Select Case tur
                Case 5 : Otr.IslemBaslat(sonuc)
                Case 7, 8
                    Dim ad = r.BMetin()
                    If ad <> "" AndAlso tur = 8 Then
                        Otr.Yap("ROLLBACK TO """ & ad & """")
                    Else
                        Otr.IslemBitir(tur = 7, sonuc)
                        If r.Pos < m.Length AndAlso (r.B() And 1) = 1 Then Otr.IslemBaslat(sonuc)
                    End If
                Case 9 : Otr.Yap("SAVEPOINT """ & r.BMetin() & """")
            End Select
        Catch ex As Exception
            y.Hata(ex.Message)
        End Try
        For Each s In sonuc
            y.EnvIslem(s.IslemTuru, s.Tanimlayici)
        Next
        y.Done(&HFD, 0, 0, 0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Otr IsNot Nothing Then Otr.Dispose()
    End Sub
End Class

''' <summary>Builds the token stream of a reply.</summary>
Class Yazici
    ReadOnly Ms As New MemoryStream
    Public Sub B(v As Byte)
        Ms.WriteByte(v)
    End Sub
    Public Sub Bytes(v() As Byte)
        Ms.Write(v, 0, v.Length)
    End Sub
    Public Sub U16(v As Integer)
        Bytes(BitConverter.GetBytes(CUShort(v And &HFFFF)))
    End Sub
    Public Sub I32(v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub
    Public Sub BMetin(s As String)
        B(CByte(s.Length)) : Bytes(Encoding.Unicode.GetBytes(s))
    End Sub
    Public Function ToArray() As Byte()
        Return Ms.ToArray
    End Function
    Public Sub Done(token As Integer, durum As Integer, komut As Integer, sayi As Long)
        B(CByte(token)) : U16(durum) : U16(komut) : Bytes(BitConverter.GetBytes(Math.Max(0L, sayi)))
    End Sub
    Public Sub EnvMetin(tur As Byte, yeni As String, eski As String)
        B(&HE3) : U16(3 + 2 * (yeni.Length + eski.Length)) : B(tur) : BMetin(yeni) : BMetin(eski)
    End Sub
    Public Sub EnvIslem(tur As Integer, no As Long)
        B(&HE3) : U16(11) : B(CByte(tur))
        If tur = 8 Then
            B(8) : Bytes(BitConverter.GetBytes(no)) : B(0)
        Else
            B(0) : B(8) : Bytes(BitConverter.GetBytes(no))
        End If
    End Sub
    Public Sub Hata(mesaj As String, Optional no As Integer = 50000)
        If mesaj.Length > 4000 Then mesaj = mesaj.Substring(0, 4000)
        Dim srv = "LANROTIA"
        B(&HAA) : U16(4 + 1 + 1 + 2 + mesaj.Length * 2 + 1 + srv.Length * 2 + 1 + 4)
        I32(no) : B(1) : B(16)
        U16(mesaj.Length) : Bytes(Encoding.Unicode.GetBytes(mesaj))
        BMetin(srv) : BMetin("") : I32(1)
    End Sub

    Public Sub Sonuclar(s As Sonuc)
        B(&H81) : U16(s.Kolonlar.Count)
        For Each k In s.Kolonlar
            I32(0) : U16(1)
            Select Case k.Tur
                Case "I1" : B(&H26) : B(1)
                Case "I2" : B(&H26) : B(2)
                Case "I4" : B(&H26) : B(4)
                Case "I8" : B(&H26) : B(8)
                Case "B" : B(&H68) : B(1)
                Case "D" : B(&H6A) : B(17) : B(k.P) : B(k.S)
                Case "F" : B(&H6D) : B(8)
                Case "T" : B(&H6F) : B(8)
                Case "X" : B(&HA5) : U16(8000)
                Case Else : B(&HE7) : U16(8000) : Bytes(TdsBaglantiHarman)
            End Select
            Dim ad = If(k.Ad, "")
            If ad.Length > 128 Then ad = ad.Substring(0, 128)
            BMetin(ad)
        Next
        For Each r In s.Satirlar
            B(&HD1)
            For i = 0 To s.Kolonlar.Count - 1
                Deger(s.Kolonlar(i), r(i))
            Next
        Next
    End Sub

    Shared ReadOnly TdsBaglantiHarman As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub Deger(k As Kolon, v As Object)
        Dim bos = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case k.Tur
            Case "I1", "I2", "I4", "I8"
                Dim n = CInt(k.Tur.Substring(1))
                If bos Then B(0) : Return
                B(CByte(n))
                Dim l = CLng(v)
                Bytes(BitConverter.GetBytes(l).Take(n).ToArray)
            Case "B"
                If bos Then B(0) : Return
                B(1) : B(If(CBool(v), CByte(1), CByte(0)))
            Case "D"
                If bos Then B(0) : Return
                Dim d = CDec(v)
                Dim metin = Math.Abs(Math.Round(d, k.S, MidpointRounding.AwayFromZero)).ToString("F" & k.S, CultureInfo.InvariantCulture).Replace(".", "")
                Dim dizi = BigInteger.Parse(metin, CultureInfo.InvariantCulture).ToByteArray
                Dim buf(15) As Byte
                Array.Copy(dizi, buf, Math.Min(16, dizi.Length))
                B(17) : B(If(d < 0, CByte(0), CByte(1))) : Bytes(buf)
            Case "F"
                If bos Then B(0) : Return
                B(8) : Bytes(BitConverter.GetBytes(CDbl(v)))
            Case "T"
                If bos Then B(0) : Return
                Dim t = CDate(v)
                Dim gun = (t.Date - New DateTime(1900, 1, 1)).Days
                Dim tik = CLng(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3))
                If tik >= 25920000 Then tik = 25919999
                B(8) : I32(gun) : I32(CInt(tik))
            Case "X"
                If bos Then U16(&HFFFF) : Return
                Dim dizi = CType(v, Byte())
                If dizi.Length > 8000 Then dizi = dizi.Take(8000).ToArray
                U16(dizi.Length) : Bytes(dizi)
            Case Else
                If bos Then U16(&HFFFF) : Return
                Dim s = CStr(v)
                ' Strings over 4000 characters are cut here, as binary values over 8000 bytes are
                ' cut above, while SQL Server returns long values whole.
                If s.Length > 4000 Then s = s.Substring(0, 4000)
                U16(s.Length * 2) : Bytes(Encoding.Unicode.GetBytes(s))
        End Select
    End Sub
End Class

''' <summary>Reads the parameters of an RPC request.</summary>
Class Okuyucu
    ReadOnly M As Byte()
    Public Pos As Integer
    Public Sub New(m() As Byte)
        Me.M = m
    End Sub
    Public Function B() As Byte
        Pos += 1
        Return M(Pos - 1)
    End Function
    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(M, Pos - 2)
    End Function
    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(M, Pos - 4)
    End Function
    Public Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(M, Pos, r, 0, n)
        Pos += n
        Return r
    End Function
    Public Function BMetin() As String
        Dim n = B()
        Return Encoding.Unicode.GetString(Bytes(n * 2))
    End Function

    Shared Function Kod(unicode As Boolean) As Encoding
        ' Non-Unicode text is decoded with a fixed code page, and the collation bytes sent with
        ' the parameter are skipped. SQL Server decodes with that collation.
        If unicode Then Return Encoding.Unicode
        Try
            Return Encoding.GetEncoding(1254)
        Catch
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

    ''' <summary>Reads TYPE_INFO and the value; tip gets the SQL Server type name.</summary>
    Public Function Deger(ByRef tip As String) As Object
        Dim t = B()
        Select Case t
            Case &H26, &H30, &H34, &H38, &H7F
                Dim n = If(t = &H26, CInt(B()), If(t = &H30, 1, If(t = &H34, 2, If(t = &H38, 4, 8))))
                If t = &H26 Then n = B()
                tip = If(n = 8, "bigint", "int")
                If n = 0 Then Return DBNull.Value
                Dim v = Bytes(n)
                Select Case n
                    Case 1 : Return CInt(v(0))
                    Case 2 : Return CInt(BitConverter.ToInt16(v, 0))
                    Case 4 : Return BitConverter.ToInt32(v, 0)
                End Select
                Return BitConverter.ToInt64(v, 0)
            Case &H68, &H32
                If t = &H68 Then B()
                tip = "bit"
                Dim n = If(t = &H68, CInt(B()), 1)
                If n = 0 Then Return DBNull.Value
                Return Bytes(n)(0) <> 0
            Case &H6D, &H3E, &H3B
                Dim n = If(t = &H6D, CInt(B()), If(t = &H3E, 8, 4))
                If t = &H6D Then n = B()
                tip = "float"
                If n = 0 Then Return DBNull.Value
                Dim v = Bytes(n)
                Return If(n = 4, CDbl(BitConverter.ToSingle(v, 0)), BitConverter.ToDouble(v, 0))
            Case &H6E, &H3C, &H7A
                Dim n = If(t = &H6E, CInt(B()), If(t = &H3C, 8, 4))
                If t = &H6E Then n = B()
                tip = "money"
                If n = 0 Then Return DBNull.Value
                Dim v = Bytes(n)
                Dim l = If(n = 4, CLng(BitConverter.ToInt32(v, 0)), (CLng(BitConverter.ToInt32(v, 0)) << 32) Or CLng(BitConverter.ToUInt32(v, 4)))
                Return CDec(l) / 10000D
            Case &H6A, &H6C, &H37, &H3F
                B()
                Dim p = B(), s = B()
                tip = "decimal(" & p & "," & s & ")"
                Dim n = B()
                If n = 0 Then Return DBNull.Value
                Dim isaret = B()
                Dim v = Bytes(n - 1).Concat(New Byte() {0}).ToArray
                Dim d = CDec(New BigInteger(v).ToString) / CDec(Math.Pow(10, s))
                Return If(isaret = 0, -d, d)
            Case &H6F, &H3D, &H3A
                Dim n = If(t = &H6F, CInt(B()), If(t = &H3D, 8, 4))
                If t = &H6F Then n = B()
                tip = "datetime"
                If n = 0 Then Return DBNull.Value
                Dim v = Bytes(n)
                If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(v, 0)).AddMinutes(BitConverter.ToUInt16(v, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(BitConverter.ToUInt32(v, 4) / 0.3)
            Case &H28, &H29, &H2A, &H2B
                Dim olcek = If(t = &H28, 0, CInt(B()))
                tip = "datetime"
                Dim n = B()
                If n = 0 Then Return DBNull.Value
                Dim v = Bytes(n)
                Dim zamanUz = If(t = &H28, 0, If(olcek <= 2, 3, If(olcek <= 4, 4, 5)))
                Dim zaman As Long = 0
                For i = zamanUz - 1 To 0 Step -1
                    zaman = (zaman << 8) Or v(i)
                Next
                If t = &H29 Then Return New DateTime(zaman * CLng(Math.Pow(10, 7 - olcek)))
                Dim gun = v(zamanUz) Or (CInt(v(zamanUz + 1)) << 8) Or (CInt(v(zamanUz + 2)) << 16)
                ' For datetimeoffset the trailing offset bytes are not read, so the offset is
                ' dropped, unlike SQL Server, which keeps it with the value.
                Return New DateTime(1, 1, 1).AddDays(gun).AddTicks(zaman * CLng(Math.Pow(10, 7 - olcek)))
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD
                Dim uz = U16()
                Dim metin = t <> &HA5 AndAlso t <> &HAD
                If metin Then Bytes(5)
                tip = If(metin, "nvarchar", "varbinary")
                Dim veri As Byte()
                If uz = &HFFFF Then
                    veri = Plp()
                Else
                    Dim n = U16()
                    veri = If(n = &HFFFF, Nothing, Bytes(n))
                End If
                If veri Is Nothing Then Return DBNull.Value
                If Not metin Then Return veri
                Return Kod(t = &HE7 OrElse t = &HEF).GetString(veri)
            Case &H63, &H23, &H22
                I32()
                If t <> &H22 Then Bytes(5)
                tip = If(t = &H22, "varbinary", "nvarchar")
                Dim n = I32()
                If n = -1 Then Return DBNull.Value
                Dim veri = Bytes(n)
                If t = &H22 Then Return veri
                Return Kod(t = &H63).GetString(veri)
            Case &H24
                B()
                tip = "nvarchar"
                Dim n = B()
                If n = 0 Then Return DBNull.Value
                Return New Guid(Bytes(n))
        End Select
        Throw New NotSupportedException("Unsupported parameter type 0x" & t.ToString("X2"))
    End Function

    Function Plp() As Byte()
        Dim toplam = BitConverter.ToUInt64(M, Pos)
        Pos += 8
        If toplam = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(Bytes(n), 0, n)
        Loop
        Return ms.ToArray
    End Function
End Class
