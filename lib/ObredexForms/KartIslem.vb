Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ObredexCommon

Namespace Ortak
    ''' <summary>Queries on the session's connection and the caption / box rows of the cards, for the forms of every module.</summary>
    Public Module KartIslem
        ''' <summary>The program's message boxes.</summary>
        Public ReadOnly Property Msg As Obredex.Editors.Messages
            Get
                Return New Obredex.Editors.Messages(Islemler.ApplicationName)
            End Get
        End Property

        ''' <summary>Reads sql into a table on a new connection of the session; p holds name, value pairs.</summary>
        Public Function Tablo(sql As String, ParamArray p() As Object) As DataTable
            Dim dt As New DataTable
            Using cn As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                Dim da As New SqlDataAdapter(sql, cn)
                Parametre(da.SelectCommand, p)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Sub Parametre(cmd As SqlCommand, p() As Object)
            cmd.Parameters.Clear()
            For i As Integer = 0 To p.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
            Next
        End Sub

        ''' <summary>Runs sql through cmd (its connection and transaction) and gives the rows it touched.</summary>
        Public Function Calistir(cmd As SqlCommand, sql As String, ParamArray p() As Object) As Integer
            cmd.CommandText = sql
            Parametre(cmd, p)
            Return cmd.ExecuteNonQuery()
        End Function

        ''' <summary>A caption and a text box per "COLUMN|Caption" on the panel, keyed by column.</summary>
        Public Function Alanlar(panel As TableLayoutPanel, ParamArray alan() As String) As Dictionary(Of String, TextBox)
            Dim d As New Dictionary(Of String, TextBox)
            panel.ColumnCount = 2
            panel.AutoSize = True
            For Each a As String In alan
                Dim p() As String = a.Split("|"c)
                Dim t As New TextBox With {.Name = p(0), .Width = 320}
                panel.Controls.Add(New Label With {.Text = p(1), .AutoSize = True, .Anchor = AnchorStyles.Left})
                panel.Controls.Add(t)
                d.Add(p(0), t)
            Next
            Return d
        End Function

        ''' <summary>Fills the boxes from the row's columns of the same name; no row clears them.</summary>
        Public Sub Goster(kutular As Dictionary(Of String, TextBox), row As DataRow)
            For Each k In kutular
                Dim v As Object = If(row Is Nothing OrElse Not row.Table.Columns.Contains(k.Key), "", row(k.Key))
                k.Value.Text = If(TypeOf v Is Date, CDate(v).ToString("dd.MM.yyyy HH:mm"), v.ToString.Trim)
            Next
        End Sub

        ''' <summary>A form with the field panel on top, the grid (if any) below and the buttons at the foot.</summary>
        Public Sub Yerlestir(frm As Form, panel As TableLayoutPanel, grid As DataGridView, ParamArray butonlar() As Button)
            Dim alt As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .FlowDirection = FlowDirection.RightToLeft}
            alt.Controls.AddRange(butonlar)
            If grid IsNot Nothing Then
                grid.Dock = DockStyle.Fill
                grid.ReadOnly = True
                grid.AllowUserToAddRows = False
                Bicim(grid)
                frm.Controls.Add(grid)
            End If
            panel.Dock = DockStyle.Top
            frm.Controls.Add(panel)
            frm.Controls.Add(alt)
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.Size = New Drawing.Size(720, If(grid Is Nothing, 420, 560))
        End Sub

        ''' <summary>Amounts with two decimals and dates as day.month.year in the grid's columns.</summary>
        Public Sub Bicim(grid As System.Windows.Forms.DataGridView)
            grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
            AddHandler grid.ColumnAdded, Sub(s, e)
                                             If e.Column.ValueType Is GetType(Decimal) Then e.Column.DefaultCellStyle.Format = "N2"
                                             If e.Column.ValueType Is GetType(Date) Then e.Column.DefaultCellStyle.Format = "dd.MM.yyyy"
                                         End Sub
        End Sub
    End Module

    ''' <summary>
    ''' A card or report of the other modules: a caption and a box per "COLUMN|Caption" on top (Kart),
    ''' the grid (if any) below, Kapat and, where the card is written, Kaydet at the foot.
    ''' </summary>
    Public Class KartFormu
        Inherits Form

        Protected ReadOnly Panel As New TableLayoutPanel
        Protected ReadOnly Kart As Dictionary(Of String, TextBox)
        Protected ReadOnly Grid As DataGridView
        Protected WithEvents btnKaydet As New Button With {.Text = "Kaydet", .AutoSize = True}
        Protected WithEvents btnKapat As New Button With {.Text = "Kapat", .AutoSize = True}

        ''' <param name="izleme">True: every box read-only and no Kaydet button</param>
        Protected Sub New(baslik As String, izleme As Boolean, grid As DataGridView, ParamArray alan() As String)
            Text = baslik
            Me.Grid = grid
            Kart = Alanlar(Panel, alan)
            If izleme Then
                For Each t In Kart.Values : t.ReadOnly = True : Next
                Yerlestir(Me, Panel, grid, btnKapat)
            Else
                Yerlestir(Me, Panel, grid, btnKapat, btnKaydet)
            End If
        End Sub

        ''' <summary>After the card is written: its code box holds the code and is fixed, and the user is told.</summary>
        Protected Sub Kaydedildi(kodAlan As String, kod As String)
            Kart(kodAlan).Text = kod
            Kart(kodAlan).ReadOnly = True
            Msg.Mesaj(Msg.Saved, False)
        End Sub

        Private Sub btnKapat_Click(sender As Object, e As EventArgs) Handles btnKapat.Click
            Close()
        End Sub
    End Class
End Namespace
