Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon

''' <summary>
''' Buttons and a file box of the export / import forms: the file is typed or chosen with "...",
''' btnAktar runs the form's work, btnKapat closes.
''' </summary>
Public Class DosyaFormu
    Inherits Form
    ''' <summary>
    ''' Public so that callers can set or read the path directly.
    ''' </summary>
    Public txtDosya As New TextBox With {.Location = New Point(12, 40), .Width = 390}
    Public WithEvents btnGozat As New Button With {.Text = "...", .Location = New Point(408, 38), .Width = 36}
    Public WithEvents btnAktar As New Button With {.Location = New Point(248, 76), .Width = 110}
    Public WithEvents btnKapat As New Button With {.Text = "Kapat", .Location = New Point(364, 76), .Width = 80}
    Protected Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' A SaveFileDialog or an OpenFileDialog, supplied by the derived form and used only by
    ''' btnGozat.
    ''' </summary>
    Protected Dialog As FileDialog
    Protected Grid As GridView

    ''' <summary>
    ''' Protected, so only the derived export and import forms build it.
    ''' </summary>
    Protected Sub New(baslik As String, aciklama As String, dugme As String, grid As GridView, dialog As FileDialog)
        Text = baslik
        Me.Grid = grid
        Me.Dialog = dialog
        btnAktar.Text = dugme
        ' The filter only helps choose a file; the separator is decided later from the extension
        ' by Ayirac.
        dialog.Filter = "CSV dosyası (*.csv)|*.csv|Metin dosyası, sekmeyle ayrılmış (*.txt)|*.txt"
        ClientSize = New Size(456, 114)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        Controls.AddRange({New Label With {.Text = aciklama, .Location = New Point(12, 14), .AutoSize = True}, txtDosya, btnGozat, btnAktar, btnKapat})
        ' Enter runs btnAktar and Escape runs btnKapat.
        AcceptButton = btnAktar
        CancelButton = btnKapat
    End Sub

    Private Sub btnGozat_Click(sender As Object, e As EventArgs) Handles btnGozat.Click
        ' The dialog opens on the path already typed, if any.
        Dialog.FileName = txtDosya.Text
        If Dialog.ShowDialog(Me) = DialogResult.OK Then txtDosya.Text = Dialog.FileName
    End Sub

    Private Sub btnKapat_Click(sender As Object, e As EventArgs) Handles btnKapat.Click
        Close()
    End Sub

    ''' <summary>Fields of a .txt file are separated by tabs, of any other by ";".</summary>
    Protected Shared Function Ayirac(dosya As String) As String
        ' The comparison ignores case: "a.TXT" gives a tab, while "a.csv" or a name without an
        ' extension gives ";".
        Return If(Path.GetExtension(dosya).ToLower = ".txt", vbTab, ";")
    End Function
End Class

''' <summary>Writes the visible columns and the rows of a grid to a CSV or tab separated file the user names.</summary>
Public Class FrmExport
    Inherits DosyaFormu

    Public Sub New(gridView As GridView, baslik As String)
        MyBase.New(baslik & " - Dışa Aktar", "Dosya:", "Dışa Aktar", gridView, New SaveFileDialog)
        ' The default name ends in .csv, so it is written with ";" unless the user changes it.
        txtDosya.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), baslik & ".csv")
    End Sub

    ''' <summary>Header row of the column captions, then one line a row with the cells' display texts.</summary>
    Public Sub Aktar(dosya As String)
        Dim Ayr As String = Ayirac(dosya)
        Dim Kolonlar As New List(Of GridColumn)
        ' Only columns shown in the grid are exported, in the order the grid's visible column list
        ' gives them.
        For Each Kolon As GridColumn In Grid.VisibleColumns
            Kolonlar.Add(Kolon)
        Next
        ' False overwrites an existing file; the file is written as UTF-8.
        Using Yaz As New StreamWriter(dosya, False, Encoding.UTF8)
            ' A column with an empty caption is headed by its field name instead.
            Yaz.WriteLine(String.Join(Ayr, Kolonlar.ConvertAll(Function(k) Alan(If(k.Caption <> "", k.Caption, k.FieldName), Ayr))))
            ' DataRowCount counts data rows only, and handles 0 to DataRowCount-1 are those rows
            ' in the view's current order.
            For i = 0 To Grid.DataRowCount - 1
                ' The lambda runs at once inside ConvertAll, reading this per-iteration copy of
                ' the index.
                Dim Satir As Integer = i
                ' Display text is taken, so values appear formatted as in the grid rather than
                ' raw.
                Yaz.WriteLine(String.Join(Ayr, Kolonlar.ConvertAll(Function(k) Alan(Grid.GetRowCellDisplayText(Satir, k), Ayr))))
            Next
        End Using
    End Sub

    Private Shared Function Alan(deger As String, ayr As String) As String
        deger = If(deger, "")
        ' A value containing the separator, a quote or a line break is quoted, with inner quotes
        ' doubled: a"b;c becomes "a""b;c".
        If deger.Contains(ayr) OrElse deger.Contains("""") OrElse deger.Contains(vbLf) OrElse deger.Contains(vbCr) Then Return """" & deger.Replace("""", """""") & """"
        Return deger
    End Function

    Private Sub btnAktar_Click(sender As Object, e As EventArgs) Handles btnAktar.Click
        Try
            ' An empty path does nothing and leaves the form open.
            If txtDosya.Text.Trim = "" Then Exit Sub
            Aktar(txtDosya.Text.Trim)
            ' The reported count is the grid's data row count, the same number Aktar wrote.
            Msg.Mesaj(Grid.DataRowCount & " satır " & txtDosya.Text.Trim & " dosyasına aktarıldı ...", False)
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
