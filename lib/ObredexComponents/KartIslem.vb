Imports System.Data
Imports System.Data.SqlClient
Imports ObredexCommon

''' <summary>Queries on the session's connection.</summary>
Friend Module KartIslem
    ''' <summary>The program's message boxes.</summary>
    ReadOnly Property Msg As Obredex.Editors.Messages
        Get
            Return New Obredex.Editors.Messages(Islemler.ApplicationName)
        End Get
    End Property

    ''' <summary>Reads sql into a table on a new connection of the session; p holds name, value pairs.</summary>
    Function Tablo(sql As String, ParamArray p() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            Dim da As New SqlDataAdapter(sql, cn)
            Parametre(da.SelectCommand, p)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Sub Parametre(cmd As SqlCommand, p() As Object)
        cmd.Parameters.Clear()
        For i As Integer = 0 To p.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
        Next
    End Sub

    ''' <summary>Runs sql through cmd (its connection and transaction) and gives the rows it touched.</summary>
    Function Calistir(cmd As SqlCommand, sql As String, ParamArray p() As Object) As Integer
        cmd.CommandText = sql
        Parametre(cmd, p)
        Return cmd.ExecuteNonQuery()
    End Function

    ''' <summary>Amounts with two decimals and dates as day.month.year in the grid's columns.</summary>
    Sub Bicim(grid As System.Windows.Forms.DataGridView)
        grid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        AddHandler grid.ColumnAdded, Sub(s, e)
                                         If e.Column.ValueType Is GetType(Decimal) Then e.Column.DefaultCellStyle.Format = "N2"
                                         If e.Column.ValueType Is GetType(Date) Then e.Column.DefaultCellStyle.Format = "dd.MM.yyyy"
                                     End Sub
    End Sub
End Module
