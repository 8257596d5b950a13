Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

''' <summary>
''' The user-defined detail fields of a module (DETAYTAN) with a record's values (DETAYDEGER):
''' Doldur shows them, the user types the values, Kaydet writes them with the caller's command.
''' </summary>
Public Class userDetayTan
    Inherits UserControl

    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                   .AutoGenerateColumns = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Grid.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "DTNBASLIK", .HeaderText = "Alan", .ReadOnly = True})
        Grid.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "DEGER", .HeaderText = "Değer"})
        Controls.Add(Grid)
    End Sub

    ''' <summary>The module's fields with the values of record RefNo (-1: a new record, no values).</summary>
    Public Sub Doldur(Modul As Moduller, RefNo As Integer, Kod As String)
        Try
            Grid.DataSource = Tablo("SELECT T.DTNALAN, T.DTNBASLIK, ISNULL(D.DTDDEGER,'') AS DEGER FROM DETAYTAN T LEFT JOIN DETAYDEGER D " &
                "ON D.DTDMODUL=T.DTNMODUL AND D.DTDALAN=T.DTNALAN AND D.DTDREFNO=@REFNO AND D.DTDKOD=@KOD AND D.DTDITEMNO=1 " &
                "WHERE T.DTNMODUL=@MODUL ORDER BY T.DTNSIRA", "@REFNO", RefNo, "@KOD", Kod, "@MODUL", CInt(Modul))
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>Writes the values for record RefNo through Cmd, so they join the caller's transaction.</summary>
    Public Sub Kaydet(RefNo As Integer, Modul As Moduller, Kod As String, ItemNo As Integer, Cmd As SqlCommand)
        Grid.EndEdit()
        Calistir(Cmd, "DELETE FROM DETAYDEGER WHERE DTDMODUL=@MODUL AND DTDREFNO=@REFNO AND DTDKOD=@KOD AND DTDITEMNO=@ITEMNO",
                 "@MODUL", CInt(Modul), "@REFNO", RefNo, "@KOD", Kod, "@ITEMNO", ItemNo)
        Dim dt As DataTable = TryCast(Grid.DataSource, DataTable)
        If dt IsNot Nothing Then
            For Each r As DataRow In dt.Rows
                If r("DEGER").ToString.Trim <> "" Then
                    Calistir(Cmd, "INSERT INTO DETAYDEGER (DTDMODUL, DTDREFNO, DTDKOD, DTDITEMNO, DTDALAN, DTDDEGER) VALUES (@MODUL, @REFNO, @KOD, @ITEMNO, @ALAN, @DEGER)",
                             "@MODUL", CInt(Modul), "@REFNO", RefNo, "@KOD", Kod, "@ITEMNO", ItemNo, "@ALAN", r("DTNALAN"), "@DEGER", r("DEGER").ToString.Trim)
                End If
            Next
        End If
        Cmd.Parameters.Clear()
    End Sub
End Class
