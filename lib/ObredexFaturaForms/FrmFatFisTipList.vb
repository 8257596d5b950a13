Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports ObredexCommon

''' <summary>
''' Picker of the approved invoice types (FATFISTIP), filtered by direction and return flag when
''' given. Double-click or Enter adds the row to Result and closes with OK.
''' </summary>
Public Class FrmFatFisTipList
    Inherits Form
    ''' <summary>
    ''' Liste and Sec share this one connection; the SqlDataAdapter opens it for each query when it
    ''' is closed and closes it again afterwards.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Sec appends one entry per pick and nothing here clears the list.
    ''' </summary>
    Public Result As New List(Of IResult)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Zero switches the return filter off in Liste's CASE; any other value must equal FATFTIADE.
    ''' </summary>
    Dim Iade As Integer
    ''' <summary>
    ''' Converted with CInt for the query; zero lists both directions.
    ''' </summary>
    Dim GcFlag As Obredex.Enums.Eta.Gcflag
    Dim txtara As New TextBox With {.Name = "txtara", .Dock = DockStyle.Fill}
    Dim btnTemizle As New Button With {.Name = "btnTemizle", .Text = "X", .Dock = DockStyle.Right, .Width = 30}
    Dim Grid As New DataGridView With {.Name = "Grid", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    ''' <summary>Zero for either argument lists both directions or ignores the return flag.</summary>
    Public Sub New(_GcFlag As Obredex.Enums.Eta.Gcflag, _Iade As Integer)
        GcFlag = _GcFlag
        Iade = _Iade
        Text = "Fatura Fiş Tipleri"
        Size = New Size(520, 360)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        ' The Fill controls are added before the ones docked to an edge because WinForms docks the
        ' last added control first. The button and the panel take their edges, and the Fill
        ' control gets what is left.
        Dim Ust As New Panel With {.Dock = DockStyle.Top, .Height = 24}
        Ust.Controls.Add(txtara)
        Ust.Controls.Add(btnTemizle)
        Controls.Add(Grid)
        Controls.Add(Ust)
        ' Every change to the search text runs the query against the database again.
        AddHandler txtara.TextChanged, Sub() Liste()
        ' Emptying the box fires TextChanged, so the unfiltered list comes back.
        AddHandler btnTemizle.Click, Sub() txtara.Text = ""
        ' RowIndex is -1 for the header row, so a double-click on a column header picks nothing.
        AddHandler Grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Sec()
    End Sub

    Public Sub New()
        ' Both filters are zero, so every approved type is listed.
        Me.New(CType(0, Obredex.Enums.Eta.Gcflag), 0)
    End Sub

    Sub Liste()
        Try
            ' Number, code and description are joined into one string, so one search box matches
            ' any of them; "12 SAT" matches a row numbered 12 whose code starts with SAT.
            ' FATFTTIP=FATFTTIP is not true for NULL, so rows with a NULL type or return flag drop
            ' out even with the filters off.
            Dim Cmd As New SqlCommand("SELECT FATFTNO, FATFTKOD, FATFTACIKLAMA FROM FATFISTIP WHERE FATFTONAY=1 " &
                "AND CAST(FATFTNO AS VARCHAR) + ' ' + FATFTKOD + ' ' + FATFTACIKLAMA LIKE '%' + @Ara + '%' " &
                "AND FATFTTIP=CASE WHEN @GcFlag=0 THEN FATFTTIP ELSE @GcFlag END " &
                "AND FATFTIADE=CASE WHEN @Iade=0 THEN FATFTIADE ELSE @Iade END ORDER BY FATFTNO", Baglan)
            ' A typed "*" becomes the SQL wildcard "%": "sat*iade" matches any text with "sat"
            ' followed later by "iade".
            Cmd.Parameters.AddWithValue("@Ara", txtara.Text.Trim.Replace("*", "%"))
            Cmd.Parameters.AddWithValue("@GcFlag", CInt(GcFlag))
            Cmd.Parameters.AddWithValue("@Iade", Iade)
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Cmd)
                Da.Fill(Dt)
            End Using
            ' Binding a new table rebuilds the columns, so the headers are set again after each
            ' bind. The names must match the SELECT's column names.
            Grid.DataSource = Dt
            Grid.Columns("FATFTNO").HeaderText = "No"
            Grid.Columns("FATFTKOD").HeaderText = "Kod"
            Grid.Columns("FATFTACIKLAMA").HeaderText = "Açıklama"
        Catch ex As Exception
            ' On failure the grid keeps the rows of the previous query.
            Msg.Hata(ex)
        End Try
    End Sub

    Sub Sec()
        ' There is no current row when the list is empty, so Enter or a double-click then does
        ' nothing.
        If Grid.CurrentRow Is Nothing Then Exit Sub
        ' The grid is bound to a DataTable, so each bound item is a DataRowView.
        Dim DR As DataRow = CType(Grid.CurrentRow.DataBoundItem, DataRowView).Row
        Result.Add(New IResult With {.FisTipNo = DR("FATFTNO"), .FisTipKod = DR("FATFTKOD").ToString.Trim, .FisTipAciklama = DR("FATFTACIKLAMA").ToString.Trim})
        ' On a modal form, setting DialogResult closes it and returns OK to ShowDialog.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>Enter picks, Escape closes; Up on the first row and Down on the last wrap
    ''' around; Down in the search box moves into the list.</summary>
    Protected Overrides Function ProcessCmdKey(ByRef m As Message, keyData As Keys) As Boolean
        Dim Adet As Integer = Grid.Rows.Count
        Select Case keyData
            Case Keys.Escape
                ' Closing a modal form this way leaves DialogResult as Cancel, and Result gets no
                ' entry.
                Close()
                Return True
            Case Keys.Enter
                ' Handled before the grid sees it, so Enter does not move the grid down a row.
                Sec()
                Return True
            Case Keys.Down, Keys.Up
                If Adet > 0 Then
                    ' The first arrow from the search box only moves focus to the list and leaves
                    ' the current row unchanged.
                    If txtara.Focused Then
                        Grid.Focus()
                        Return True
                    End If
                    Dim I As Integer = If(Grid.CurrentRow Is Nothing, -1, Grid.CurrentRow.Index)
                    ' With 5 rows, Up on row 0 goes to row 4 and Down on row 4 goes to row 0. Any
                    ' other arrow is left to the grid's normal one-row step.
                    If keyData = Keys.Up AndAlso I <= 0 Then I = Adet - 1 Else If keyData = Keys.Down AndAlso I = Adet - 1 Then I = 0 Else Return MyBase.ProcessCmdKey(m, keyData)
                    Grid.CurrentCell = Grid.Rows(I).Cells(0)
                    Return True
                End If
        End Select
        ' Other keys reach the base class, and so do arrows when the list is empty.
        Return MyBase.ProcessCmdKey(m, keyData)
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' The constructor never calls Liste, so the first query runs here, once the form is about
        ' to be shown.
        Liste()
    End Sub

    Public Class IResult
        Public Property FisTipNo As Integer
        Public Property FisTipKod As String
        Public Property FisTipAciklama As String
    End Class
End Class
