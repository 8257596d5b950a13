Imports System.Data

Namespace Obredex.Calculate
    ''' <summary>Totals of a document's lines.</summary>
    Public Class Toplamlar
        ''' <summary>One line in a foreign currency.</summary>
        Public Class DovValues
            Public Property Miktar As Decimal
            Public Property DovFiyat As Decimal
            Public Property DovKur As Decimal
            Public Property DovKod As String
        End Class

        ''' <summary>The column names of the summary table.</summary>
        Public Class DovFieldName
            Public Property DovKodFielName As String
            Public Property DovKurFielName As String
            Public Property DovTutarFielName As String
        End Class

        ''' <summary>
        ''' The currency summary: one row per currency code and rate, with the sum of quantity x
        ''' currency price. Lines without a currency code are left out.
        ''' </summary>
        Public Function CalculateDoviz(Satirlar As List(Of DovValues), Alanlar As DovFieldName) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add(Alanlar.DovKodFielName, GetType(String))
            dt.Columns.Add(Alanlar.DovKurFielName, GetType(Decimal))
            dt.Columns.Add(Alanlar.DovTutarFielName, GetType(Decimal))
            For Each s In Satirlar
                Dim kod = If(s.DovKod, "").Trim()
                If kod = "" Then Continue For
                Dim satir As DataRow = Nothing
                For Each r As DataRow In dt.Rows
                    If CStr(r(0)) = kod AndAlso CDec(r(1)) = s.DovKur Then satir = r : Exit For
                Next
                If satir Is Nothing Then satir = dt.Rows.Add(kod, s.DovKur, 0D)
                satir(2) = CDec(satir(2)) + s.Miktar * s.DovFiyat
            Next
            Return dt
        End Function
    End Class
End Namespace
