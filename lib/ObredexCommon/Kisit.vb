Imports System.Data
Imports System.Data.SqlClient

Namespace Obredex.Kisit
    ''' <summary>
    ''' The user's restrictions: SQL conditions kept in MASTERDB..KISIT for the user's restriction
    ''' code (KULKISITKOD), a module and a kind. Each fragment is empty or starts with " AND ", so
    ''' it goes after "WHERE 1=1".
    ''' </summary>
    Public Class Controls
        Private ReadOnly KisitKod As String
        Private ReadOnly Command As SqlCommand

        Public Sub New(KisitKod As String, Command As SqlCommand)
            Me.KisitKod = If(KisitKod, "")
            Me.Command = Command
        End Sub

        ''' <summary>The conditions of the module and kind (e.g. Irsaliye, 1 = the note list on IRSFIS / IRSHAR columns).</summary>
        Public Function ModulKontrol(Modul As Enums.Moduller, Tip As Integer) As String
            Dim sql As String = ""
            Using con As New SqlConnection(Command.Connection.ConnectionString)
                con.Open()
                Dim cmd As New SqlCommand("SELECT KISITSART FROM " & Islemler.MasterName & "..KISIT WHERE KISITKOD=@KOD AND KISITMODUL=@MODUL AND KISITTIP=@TIP ORDER BY KISITSIRA", con)
                cmd.Parameters.AddWithValue("@KOD", KisitKod)
                cmd.Parameters.AddWithValue("@MODUL", CInt(Modul))
                cmd.Parameters.AddWithValue("@TIP", Tip)
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        Dim sart = dr("KISITSART").ToString().Trim()
                        If sart <> "" Then sql &= " AND (" & sart & ")"
                    End While
                End Using
            End Using
            Return sql
        End Function

        ''' <summary>The customer restriction on CARKART's own columns.</summary>
        Public Function Sorgu() As String
            Return ModulKontrol(Enums.Moduller.Cari, 1)
        End Function

        ''' <summary>The customer restriction for a query on another table whose column Kolon holds the customer code.</summary>
        Public Function ExistsSorgu(Kolon As String) As String
            Dim sart = Sorgu()
            If sart = "" Then Return ""
            Return " AND EXISTS (SELECT 1 FROM " & Islemler.SirketName & "..CARKART WHERE CARKOD=" & Kolon & sart & ")"
        End Function
    End Class
End Namespace
