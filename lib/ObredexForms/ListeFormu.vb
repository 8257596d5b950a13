Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>
''' A picker over one query of the company database. Typing in the search box queries again
''' (the text anywhere in the searched columns, "*" as wildcard); double-click or Enter puts the
''' current row into Result and, in dialog mode, closes with OK; Esc closes. Each column of the
''' query fills the public field of T with the same name.
''' </summary>
Public Class ListeFormu(Of T As New)
    Inherits Form
    Public Result As New List(Of T)
    Public WithEvents txtAra As New TextBox
    Public WithEvents Liste As New DataGridView
    Protected Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Protected Parametreler As New Dictionary(Of String, Object)
    Private Sorgu, Arama, Sira As String
    Private Basliklar As String()
    Private Diyalog, Yuklendi As Boolean

    ''' <param name="sorgu">SELECT ... FROM ... WHERE ... (a WHERE clause the search condition is added to)</param>
    ''' <param name="aramaKolonlari">the text columns the search looks in</param>
    ''' <param name="basliklar">captions of the query's columns, in order</param>
    Protected Sub New(baslik As String, sorgu As String, aramaKolonlari As String(), sira As String, basliklar As String(), Optional diyalog As Boolean = True)
        Text = baslik
        Me.Sorgu = sorgu
        Arama = String.Join(" + ' ' + ", Array.ConvertAll(aramaKolonlari, Function(k) "ISNULL(" & k & ",'')"))
        Me.Sira = sira
        Me.Basliklar = basliklar
        Me.Diyalog = diyalog
        Size = New Size(760, 460)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        Liste.Dock = DockStyle.Fill
        Liste.ReadOnly = True
        Liste.AllowUserToAddRows = False
        Liste.AllowUserToDeleteRows = False
        Liste.MultiSelect = False
        Liste.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Liste.RowHeadersVisible = False
        Liste.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        txtAra.Dock = DockStyle.Top
        Controls.Add(Liste)
        Controls.Add(txtAra)
    End Sub

    Protected Sub Listele()
        Try
            Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                Dim Cmd As New SqlCommand(Sorgu & " AND " & Arama & " LIKE @ARA" & If(Sira = "", "", " ORDER BY " & Sira), Baglan)
                Cmd.Parameters.AddWithValue("@ARA", "%" & Replace(txtAra.Text.Trim, "*", "%") & "%")
                For Each P In Parametreler
                    Cmd.Parameters.AddWithValue(P.Key, P.Value)
                Next
                Dim Dt As New DataTable
                Dim Da As New SqlDataAdapter(Cmd)
                Da.Fill(Dt)
                Liste.DataSource = Dt
                For i = 0 To Math.Min(Basliklar.Length, Liste.Columns.Count) - 1
                    Liste.Columns(i).HeaderText = Basliklar(i)
                Next
            End Using
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>The current row becomes a T in Result; in dialog mode the form closes with OK.</summary>
    Protected Sub Sec()
        Try
            If Liste.CurrentRow Is Nothing Then Exit Sub
            Dim Dr As DataRow = CType(Liste.CurrentRow.DataBoundItem, DataRowView).Row
            Dim Kayit As New T
            For Each Alan In GetType(T).GetFields()
                If Not Dr.Table.Columns.Contains(Alan.Name) Then Continue For
                Dim Deger As Object = Dr(Alan.Name)
                If Alan.FieldType Is GetType(String) Then
                    Alan.SetValue(Kayit, If(IsDBNull(Deger), "", Deger.ToString.Trim))
                ElseIf Not IsDBNull(Deger) Then
                    Alan.SetValue(Kayit, System.Convert.ChangeType(Deger, Alan.FieldType))
                End If
            Next
            Result.Add(Kayit)
            If Diyalog Then DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Yuklendi = True
        Listele()
        ActiveControl = txtAra
        txtAra.SelectionStart = txtAra.Text.Length
    End Sub

    Private Sub txtAra_TextChanged(sender As Object, e As EventArgs) Handles txtAra.TextChanged
        If Yuklendi Then Listele()
    End Sub

    Private Sub Liste_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Liste.CellDoubleClick
        If e.RowIndex >= 0 Then Sec()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef m As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            Sec()
            Return True
        ElseIf keyData = Keys.Escape Then
            Close()
            Return True
        ElseIf keyData = Keys.Down AndAlso txtAra.Focused AndAlso Liste.Rows.Count > 0 Then
            Liste.Focus()
            Return True
        End If
        Return MyBase.ProcessCmdKey(m, keyData)
    End Function
End Class
