Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace Obredex.Data.Eta
    ''' <summary>The user-defined titles of a module's special codes (BASLIKTAN, BASKONU 21, items 1-3).</summary>
    Public Class Titles
        ''' <summary>
        ''' Only its connection string is used; Islem opens its own connection each time.
        ''' </summary>
        Private ReadOnly Command As SqlCommand
        Private ReadOnly Modul As Enums.Moduller

        Public Enum Type
            Baslik
            Can1
            HeaderIrs
            HeaderCari
        End Enum

        Public Class IResult
            Public Property Saha1 As String
            Public Property Saha2 As String
            Public Property Saha3 As String
        End Class

        Public Sub New(Command As SqlCommand, Modul As Enums.Moduller)
            Me.Command = Command
            Me.Modul = Modul
        End Sub

        ''' <summary>The three titles: the note's own special codes, or with HeaderCari the customer card's.</summary>
        Public Function Islem(Tip As Type) As IResult
            ' HeaderCari reads the customer module's titles; every other Type reads those of the
            ' module given to the constructor.
            Dim modul = If(Tip = Type.HeaderCari, Enums.Moduller.Cari, Me.Modul)
            Dim onEk = If(Tip = Type.HeaderCari, "Cari Ö.K.", "Fiş Ö.K.")
            ' Default titles such as "Fiş Ö.K.1"; a stored non-blank BASKOD replaces the title of
            ' its item number, while a missing or blank row keeps the default.
            Dim saha = {onEk & "1", onEk & "2", onEk & "3"}
            Using con As New SqlConnection(Command.Connection.ConnectionString)
                con.Open()
                Dim cmd As New SqlCommand("SELECT BASITEMNO, BASKOD FROM BASLIKTAN WHERE BASMODUL=@MODUL AND BASKONU=21 AND BASITEMNO BETWEEN 1 AND 3", con)
                cmd.Parameters.AddWithValue("@MODUL", CInt(modul))
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        Dim baslik = dr("BASKOD").ToString().Trim()
                        ' Item numbers 1 to 3 map to indexes 0 to 2; the BETWEEN of the query
                        ' keeps the index in range.
                        If baslik <> "" Then saha(CInt(dr("BASITEMNO")) - 1) = baslik
                    End While
                End Using
            End Using
            Return New IResult With {.Saha1 = saha(0), .Saha2 = saha(1), .Saha3 = saha(2)}
        End Function
    End Class
End Namespace

Namespace Obredex.Data.Eta.Repository
    Friend Module Liste
        ''' <summary>An id / name table from pairs: 1, "Stok", 2, "Hizmet" ...</summary>
        Function Tablo(ParamArray Ciftler() As Object) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("name", GetType(String))
            ' Pairs are read two at a time; an odd number of arguments throws on the last index.
            For i = 0 To Ciftler.Length - 1 Step 2
                dt.Rows.Add(Ciftler(i), Ciftler(i + 1))
            Next
            Return dt
        End Function

        Sub Doldur(Editor As LookUpEdit, dt As DataTable)
            Editor.Properties.DataSource = dt
            Editor.Properties.ValueMember = "id"
            Editor.Properties.DisplayMember = "name"
        End Sub

        Sub Doldur(Editor As RepositoryItemLookUpEdit, dt As DataTable)
            Editor.DataSource = dt
            Editor.ValueMember = "id"
            Editor.DisplayMember = "name"
            ' A cell without a value shows blank rather than the editor's default null text.
            Editor.NullText = ""
        End Sub
    End Module

    ''' <summary>Grid editor of a line's code type (IRSHARKODTIP).</summary>
    Public Class KodTipGrid
        Inherits RepositoryItemLookUpEdit
        Public Sub New()
            ' The ids match the KodTipi values stored in IRSHARKODTIP.
            Doldur(Me, Tablo(1, "Stok", 2, "Hizmet", 3, "Açıklama"))
        End Sub
    End Class

    ''' <summary>Grid editor of a direction (GCFLAG).</summary>
    Public Class GcFlagGrid
        Inherits RepositoryItemLookUpEdit
        Public Sub New()
            ' The ids match the Gcflag values (1 incoming, 2 outgoing).
            Doldur(Me, Tablo(1, "Giriş", 2, "Çıkış"))
        End Sub
    End Class

    ''' <summary>The document kinds of a delivery note (IRSFISEFATFLAG) into the editor.</summary>
    Public Class IrsaliyeTipi
        Public Sub New(Editor As LookUpEdit)
            ' 0 is stored for a paper note and 1 for an e-note.
            Doldur(Editor, Tablo(0, "Kağıt İrsaliye", 1, "e-İrsaliye"))
        End Sub
    End Class

    ''' <summary>The sending methods of an e-document (IRSFISGONDERIMSEKLI) into the editor.</summary>
    Public Class GonderiSekliTipi
        Public Sub New(Editor As LookUpEdit)
            Doldur(Editor, Tablo(1, "Elektronik", 2, "Kağıt"))
        End Sub
    End Class
End Namespace

Namespace Obredex.Data.TTech.Repository
    ''' <summary>The delivery types of the company (TESLIMATTIP) into the editor; making it again reloads them.</summary>
    Public Class TeslimatTip
        Public Sub New(Command As SqlCommand, Editor As LookUpEdit)
            Dim dt As New DataTable
            Using con As New SqlConnection(Command.Connection.ConnectionString)
                Dim da As New SqlDataAdapter("SELECT TESTIPNO AS id, TESTIPADI AS name FROM TESLIMATTIP ORDER BY TESTIPNO", con)
                ' The adapter opens and closes the connection itself.
                da.Fill(dt)
            End Using
            ' The selected value is kept across the data source reset, so reloading the list does
            ' not lose the user's choice.
            Dim deger = Editor.EditValue
            Editor.Properties.DataSource = dt
            Editor.Properties.ValueMember = "id"
            Editor.Properties.DisplayMember = "name"
            Editor.EditValue = deger
        End Sub
    End Class
End Namespace

Namespace Obredex.Data.PrileZo.Repository
    ''' <summary>
    ''' Behaves exactly as the TTech TeslimatTip.
    ''' </summary>
    Public Class TeslimatTip
        Inherits TTech.Repository.TeslimatTip
        Public Sub New(Command As SqlCommand, Editor As LookUpEdit)
            MyBase.New(Command, Editor)
        End Sub
    End Class
End Namespace
