Imports System.IO
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports Microsoft.VisualBasic.FileIO
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' Reads lines from a CSV (";" or "," separated) or tab separated file into a grid. The first row
''' names the columns: a field name (IRSHARSTKKOD), the module's field without its prefix (STKKOD,
''' MIKTAR) or a caption. Each line goes into the next row whose first named cell is empty, else a
''' new row; the row is focused and its cells set in the file's order, so the grid's handlers
''' resolve the code before the quantity is set.
''' </summary>
Public Class FrmImports
    Inherits DosyaFormu
    Private Onek As String

    Public Sub New(gridView As GridView, modul As Moduller)
        MyBase.New("Dışarıdan Al", "Aktarılacak dosya (ilk satır kolon adları):", "Aktar", gridView, New OpenFileDialog)
        Onek = If(modul = Moduller.İrsaliye, "IRSHAR", "")
    End Sub

    ''' <summary>Adds the file's lines to the grid and gives how many were added.</summary>
    Public Function Aktar(dosya As String) As Integer
        Dim Ilk As String = File.ReadLines(dosya).FirstOrDefault()
        If Ilk Is Nothing Then Return 0
        Dim Sayi As Integer = 0
        Using Oku As New TextFieldParser(dosya)
            Oku.SetDelimiters(If(Ilk.Contains(vbTab), vbTab, If(Ilk.Contains(";"), ";", ",")))
            Oku.HasFieldsEnclosedInQuotes = True
            Dim Alanlar As New List(Of String)
            For Each Ad In Oku.ReadFields()
                Alanlar.Add(Kolon(Ad.Trim))
            Next
            Dim KodAlan As String = Alanlar.Find(Function(a) a IsNot Nothing)
            If KodAlan Is Nothing Then Throw New Exception("Dosyanın ilk satırında tablodaki kolonlardan hiçbiri yok ...")
            Dim Sira As Integer = 0
            While Not Oku.EndOfData
                Dim Degerler As String() = Oku.ReadFields()
                If Degerler Is Nothing OrElse String.Join("", Degerler).Trim = "" Then Continue While
                While Sira < Grid.DataRowCount AndAlso If(Grid.GetRowCellValue(Sira, KodAlan), "").ToString.Trim <> ""
                    Sira += 1
                End While
                Dim Satir As Integer
                If Sira < Grid.DataRowCount Then
                    Satir = Sira
                    Grid.FocusedRowHandle = Satir
                Else
                    Grid.AddNewRow()
                    Satir = Grid.FocusedRowHandle
                End If
                For i = 0 To Math.Min(Alanlar.Count, Degerler.Length) - 1
                    If Alanlar(i) IsNot Nothing AndAlso Degerler(i).Trim <> "" Then Grid.SetRowCellValue(Satir, Alanlar(i), Degerler(i).Trim)
                Next
                Sira += 1
                Sayi += 1
            End While
        End Using
        Return Sayi
    End Function

    ''' <summary>The field name of the grid column a header names, Nothing when none.</summary>
    Private Function Kolon(ad As String) As String
        For Each K As GridColumn In Grid.Columns
            If String.Equals(K.FieldName, ad, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(K.FieldName, Onek & ad, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(K.Caption, ad, StringComparison.CurrentCultureIgnoreCase) Then Return K.FieldName
        Next
        Return Nothing
    End Function

    Private Sub btnAktar_Click(sender As Object, e As EventArgs) Handles btnAktar.Click
        Try
            If txtDosya.Text.Trim = "" Then Exit Sub
            Dim Sayi As Integer = Aktar(txtDosya.Text.Trim)
            Msg.Mesaj(Sayi & " satır aktarıldı ...", False)
            Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
