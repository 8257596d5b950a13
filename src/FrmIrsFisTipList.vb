' A lookup dialog that lists slip types from a company table joined to a master table, filtered
' live by a search box and by two values fixed at construction. Each change of the search text
' re-runs the query and rebinds the grid. Double-click or Enter on a row adds that row's number,
' code and description to Result and sets DialogResult to OK. Arrow and page keys wrap between the
' first and last rows, and other keys return focus to the search box.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

Public Class FrmIrsFisTipList
    ''' <summary>
    ''' One connection is kept for the form's lifetime and is opened and closed around each query in
    ''' Liste.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Each selection appends an entry here, and the caller reads it once the dialog returns OK.
    ''' </summary>
    Public Result As New List(Of IResult)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim Iade As Integer
    Dim GcFlag As Obredex.Enums.Eta.Gcflag
    ''' <summary>
    ''' A value of zero for either argument disables that filter in the query.
    ''' </summary>
    Public Sub New(_GcFlag As Obredex.Enums.Eta.Gcflag, _Iade As Integer)
        InitializeComponent()
        GcFlag = _GcFlag
        Iade = _Iade
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Both filters are zero, so the list is not limited by type or by the Iade value.
        GcFlag = CType(0, Obredex.Enums.Eta.Gcflag)
        Iade = 0
    End Sub

    Sub Liste()
        Try
            ' Closing a connection left open keeps Open from throwing.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Baglan
            ' When a parameter is 0, the CASE compares the column with itself and so keeps every
            ' non-null row. For example, @GcFlag=0 with @Iade=2 keeps all types but only rows
            ' whose IRSGENFTIADE is 2. The search text is matched against the number, code and
            ' description joined by spaces.
            Cmd.CommandText = "select * from " & Islemler.SirketName & "..IRSFISTIP INNER JOIN " & Islemler.MasterName & "..IRSGENFISTIP ON IRSFTNO= IRSGENFISTIP.IRSGENFTNO
where IRSFTONAY=1 and CAST(IRSFTNO AS VARCHAR) + ' ' + IRSFTKOD + ' ' + IRSFTACIKLAMA LIKE '%' + @Ara + '%'
and IRSGENFTTIP=case when @GcFlag=0 then IRSGENFTTIP ELSE @GcFlag END
and IRSGENFTIADE=case when @Iade=0 then IRSGENFTIADE ELSE @Iade END"
            ' A typed "*" becomes an SQL wildcard, so "A*B" matches any text with A before B. Replace
            ' gives Nothing for an empty text, so "" is appended to send an empty search.
            Cmd.Parameters.AddWithValue("@Ara", Replace(txtara.Text.Trim, "*", "%") & "")
            Cmd.Parameters.AddWithValue("@GcFlag", CInt(GcFlag))
            Cmd.Parameters.AddWithValue("@Iade", Iade)
            Dim Da As New SqlDataAdapter(Cmd)
            Dim Dt As New DataTable()
            Da.Fill(Dt)
            ' Each call replaces the grid's data with a new table.
            GridControl1.DataSource = Dt
        Catch ex As Exception
            Msg.Hata(ex)
        Finally
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' Negative handles, meaning no focused data row, are ignored.
            If GridView1.FocusedRowHandle >= 0 Then
                Dim DR As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                ' Field values are converted implicitly, so a conversion error is swallowed by the
                ' empty Catch and nothing is added.
                Result.Add(New IResult With {.FisTipNo = DR("IRSFTNO"), .FisTipKod = DR("IRSFTKOD"), .FisTipAciklama = DR("IRSFTACIKLAMA")})
                Me.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmIrsFisTipList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Me.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtara_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtara.ButtonClick
        Try
            txtara.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown
        Try
            If e.KeyCode = Keys.Up Then
                ' Pressing Up on the first row jumps to the last row, and Handled stops the grid
                ' from moving again.
                If GridView1.FocusedRowHandle = 0 Then
                    GridView1.FocusedRowHandle = GridView1.DataRowCount - 1
                    e.Handled = True
                End If
            ElseIf e.KeyCode = Keys.PageUp Then
                If GridView1.FocusedRowHandle = 0 Then
                    txtara.Focus()
                End If
            ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown) And GridView1.FocusedRowHandle = GridView1.DataRowCount - 1 Then
                GridView1.FocusedRowHandle = 0
                e.Handled = True
            ElseIf e.KeyCode = Keys.Enter Then
                GridControl1_DoubleClick(sender, e)
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
                Me.Close()
                Exit Sub
            ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.Enter Then
            Else
                ' Any other key sends focus to the search box, so typing from the grid keeps
                ' refining the search.
                txtara.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtAra_TextChanged(sender As Object, e As EventArgs) Handles txtara.TextChanged
        Try
            If txtara.Text.Trim = "" Then
                txtara.Properties.Buttons(0).Kind = CType(9, ButtonPredefines)
            Else
                txtara.Properties.Buttons(0).Kind = CType(10, ButtonPredefines)
            End If
            ' The list is reloaded on every keystroke.
            Liste()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtAra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtara.KeyDown
        Try
            ' Down or PageDown leaves the search box for the results grid.
            If e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Down Then GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmIrsFisTipList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim _K As New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            ' The saved grid layout is restored before the first query fills the grid.
            _K.EventObject(GridView1, Me.Name)
            Dim V As New Obredex.Views.Grid(GridView1)
            V.ListeAyar(50, False)
            Call Liste()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Class IResult
        Public Property FisTipNo As Integer
        Public Property FisTipKod As String
        Public Property FisTipAciklama As String
    End Class
End Class
