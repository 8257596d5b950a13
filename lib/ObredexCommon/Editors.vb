Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Namespace Obredex.Editors
    ''' <summary>Decimal places of numeric grid columns.</summary>
    Public Class HaneBoy
        Public Enum ButtonType
            None = 0
        End Enum

        ''' <summary>Shows the column's numbers with Hane decimal places ("n2" for 2).</summary>
        Public Shared Sub Column(Kolon As GridColumn, Hane As Integer, Tip As ButtonType)
            If Kolon Is Nothing Then Exit Sub
            Kolon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            Kolon.DisplayFormat.FormatString = "n" & Math.Max(Hane, 0).ToString()
        End Sub
    End Class

    ''' <summary>
    ''' Keeps the layouts of a user's grids and splitters under LayoutPath\KulKod: restored when
    ''' handed in, saved when their form hides or closes.
    ''' </summary>
    Public Class SaveRestore
        Private ReadOnly Klasor As String

        Public Sub New(LayoutPath As String, KulKod As String)
            Klasor = Path.Combine(If(String.IsNullOrEmpty(LayoutPath), Path.GetTempPath(), LayoutPath), If(KulKod, ""))
        End Sub

        ''' <summary>Restores the saved layout of Nesne (a GridView or a SplitContainerControl) kept under Ad, and saves it on close.</summary>
        Public Sub EventObject(Nesne As Object, Ad As String)
            Try
                If TypeOf Nesne Is GridView Then
                    Dim view = DirectCast(Nesne, GridView)
                    Dim dosya = Path.Combine(Klasor, Ad & "_" & view.Name & ".xml")
                    If File.Exists(dosya) Then view.RestoreLayoutFromXml(dosya)
                    Dim kontrol As System.Windows.Forms.Control = view.GridControl
                    If kontrol IsNot Nothing Then
                        AddHandler kontrol.VisibleChanged, Sub() If Not kontrol.Visible Then Kaydet(Sub() view.SaveLayoutToXml(dosya))
                        AddHandler kontrol.HandleDestroyed, Sub() Kaydet(Sub() view.SaveLayoutToXml(dosya))
                    End If
                ElseIf TypeOf Nesne Is DevExpress.XtraEditors.SplitContainerControl Then
                    Dim split = DirectCast(Nesne, DevExpress.XtraEditors.SplitContainerControl)
                    Dim dosya = Path.Combine(Klasor, Ad & "_" & split.Name & ".txt")
                    Dim konum As Integer
                    If File.Exists(dosya) AndAlso Integer.TryParse(File.ReadAllText(dosya), konum) AndAlso konum > 0 Then split.SplitterPosition = konum
                    AddHandler split.VisibleChanged, Sub() If Not split.Visible Then Kaydet(Sub() File.WriteAllText(dosya, split.SplitterPosition.ToString()))
                    AddHandler split.HandleDestroyed, Sub() Kaydet(Sub() File.WriteAllText(dosya, split.SplitterPosition.ToString()))
                End If
            Catch ex As Exception
                ' A damaged layout file leaves the designer's layout in place.
            End Try
        End Sub

        Private Sub Kaydet(Yaz As Action)
            Try
                Directory.CreateDirectory(Klasor)
                Yaz()
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
