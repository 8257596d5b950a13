Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Views.Grid

Namespace Obredex.Views
    ''' <summary>The usual settings and tools of the program's grid views.</summary>
    Public Class Grid
        Private ReadOnly View As GridView

        Public Sub New(View As GridView)
            Me.View = View
        End Sub

        Public Sub New(View As GridView, Bar As DevExpress.XtraBars.BarManager)
            Me.View = View
        End Sub

        ''' <summary>A data entry grid: editable, new rows at the bottom, whole-row focus.</summary>
        Public Sub EditSettings()
            View.OptionsBehavior.Editable = True
            View.OptionsView.ShowGroupPanel = False
            View.OptionsView.NewItemRowPosition = NewItemRowPosition.Bottom
            View.OptionsSelection.MultiSelect = True
        End Sub

        ''' <summary>Row numbers in an indicator column Genislik pixels wide.</summary>
        Public Sub Indicator(Genislik As Integer)
            View.OptionsView.ShowIndicator = True
            View.IndicatorWidth = Genislik
            RemoveHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
            AddHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
        End Sub

        Private Shared Sub SatirNumarasi(sender As Object, e As RowIndicatorCustomDrawEventArgs)
            If e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString()
        End Sub

        ''' <summary>The data entry grid of a document: row numbers, no grouping, cell focus for typing.</summary>
        Public Sub VeriListeAyar(Genislik As Integer)
            Indicator(Genislik)
            View.OptionsView.ShowGroupPanel = False
            View.OptionsView.ColumnAutoWidth = False
        End Sub

        ''' <summary>A read-only list: row numbers, whole-row focus; CokluSecim lets the user select several rows.</summary>
        Public Sub ListeAyar(Genislik As Integer, CokluSecim As Boolean)
            Indicator(Genislik)
            View.OptionsBehavior.Editable = False
            View.OptionsSelection.MultiSelect = CokluSecim
            View.FocusRectStyle = DrawFocusRectStyle.RowFullFocus
        End Sub

        ''' <summary>Moves the focused row one place up.</summary>
        Public Sub UpRow()
            Tasi(-1)
        End Sub

        ''' <summary>Moves the focused row one place down.</summary>
        Public Sub DownRow()
            Tasi(1)
        End Sub

        Private Sub Tasi(Yon As Integer)
            Dim satir = View.FocusedRowHandle
            Dim hedef = satir + Yon
            If satir < 0 OrElse hedef < 0 OrElse hedef >= View.DataRowCount Then Exit Sub
            View.CloseEditor()
            Dim a = View.GetDataRow(satir), b = View.GetDataRow(hedef)
            If a Is Nothing OrElse b Is Nothing Then Exit Sub
            Dim tmp = a.ItemArray
            a.ItemArray = b.ItemArray
            b.ItemArray = tmp
            View.FocusedRowHandle = hedef
        End Sub

        ''' <summary>
        ''' Puts the selected lines (or the focused one) on the clipboard as "code TAB quantity"
        ''' lines, the form the line paste reads: the first column whose field ends with STKKOD and
        ''' the first whose field ends with MIKTAR.
        ''' </summary>
        Public Shared Sub CopyRow(View As GridView)
            View.CloseEditor()
            Dim kodKolon As String = Nothing, miktarKolon As String = Nothing
            For Each kolon As DevExpress.XtraGrid.Columns.GridColumn In View.Columns
                Dim alan = kolon.FieldName.ToUpperInvariant()
                If kodKolon Is Nothing AndAlso alan.EndsWith("STKKOD") Then kodKolon = kolon.FieldName
                If miktarKolon Is Nothing AndAlso alan.EndsWith("MIKTAR") Then miktarKolon = kolon.FieldName
            Next
            If kodKolon Is Nothing Then Exit Sub
            Dim satirlar As New List(Of Integer)(View.GetSelectedRows())
            If satirlar.Count = 0 AndAlso View.FocusedRowHandle >= 0 Then satirlar.Add(View.FocusedRowHandle)
            Dim metin As New System.Text.StringBuilder
            For Each satir In satirlar
                Dim kod = If(View.GetRowCellValue(satir, kodKolon), "").ToString().Trim()
                If kod = "" Then Continue For
                metin.Append(kod)
                If miktarKolon IsNot Nothing Then
                    Dim miktar = View.GetRowCellValue(satir, miktarKolon)
                    metin.Append(vbTab & If(miktar Is Nothing OrElse IsDBNull(miktar), 0, miktar).ToString())
                End If
                metin.Append(vbCrLf)
            Next
            If metin.Length > 0 Then Clipboard.SetText(metin.ToString())
        End Sub
    End Class

    ''' <summary>The latest exchange rates of the company (DOVKUR), read when made.</summary>
    Public Class DovizKurlari
        Public ReadOnly Property Detay As New KurDetay

        Public Class KurDetay
            Public Property UsdSatis As Decimal
            Public Property EuroSatis As Decimal
        End Class

        Public Sub New()
            Using con As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                con.Open()
                Dim cmd As New SqlCommand("SELECT TOP 1 DOVKURSATIS FROM " & Islemler.SirketName & "..DOVKUR WHERE DOVKURKOD=@KOD ORDER BY DOVKURTAR DESC", con)
                cmd.Parameters.Add("@KOD", SqlDbType.VarChar, 10)
                For Each kod In {"USD", "EURO"}
                    cmd.Parameters("@KOD").Value = kod
                    Using dr = cmd.ExecuteReader()
                        If dr.Read() Then
                            If kod = "USD" Then Detay.UsdSatis = CDec(dr("DOVKURSATIS")) Else Detay.EuroSatis = CDec(dr("DOVKURSATIS"))
                        End If
                    End Using
                Next
            End Using
        End Sub
    End Class
End Namespace
