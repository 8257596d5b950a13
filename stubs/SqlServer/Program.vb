' Stands in for SQL Server: serves a data folder over TDS, or runs a T-SQL script into one database.
Imports System.IO
Imports System.Text.RegularExpressions

Public Module Program
    ''' <summary>SqlServer.exe --data DIR [--port 14330] | --data DIR --db NAME --script FILE</summary>
    Public Function Main(args() As String) As Integer
        Dim veri = "data", port = 14330, db As String = Nothing, betik As String = Nothing
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--data" : veri = args(i + 1)
                Case "--port" : port = CInt(args(i + 1))
                Case "--db" : db = args(i + 1)
                Case "--script" : betik = args(i + 1)
            End Select
        Next
        If betik IsNot Nothing Then
            Try
                BetikCalistir(veri, If(db, "master"), File.ReadAllText(betik))
                Return 0
            Catch ex As Exception
                Console.Error.WriteLine(betik & ": " & ex.Message)
                Return 1
            End Try
        End If
        Dim s As New TdsSunucu(veri, port)
        s.Baslat()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", data in " & Path.GetFullPath(veri))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>Runs a script whose batches are separated by GO lines, all in one transaction.</summary>
    Public Sub BetikCalistir(veri As String, db As String, metin As String)
        Using o As New Oturum(veri, db)
            Dim sonuc As New List(Of Sonuc)
            o.IslemBaslat(sonuc)
            Dim no = 0
            For Each parca In Regex.Split(metin, "^\s*GO\s*;?\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                no += 1
                If parca.Trim = "" Then Continue For
                Try
                    o.Calistir(parca, sonuc)
                Catch ex As Exception
                    Throw New Exception("batch " & no & ": " & ex.Message.Replace("SQLite error", "").Replace(vbCr, "").Replace(vbLf, " ").Trim & vbLf & parca.Trim, ex)
                End Try
            Next
            o.IslemBitir(True, sonuc)
        End Using
    End Sub
End Module
