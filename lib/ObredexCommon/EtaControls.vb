Imports System.Data.SqlClient

Namespace Obredex.Data.Eta
    ''' <summary>Checks of a note's lines against the cards, on the connection (and transaction) of the command handed in.</summary>
    Public Class Controls
        Private ReadOnly Cmd As SqlCommand

        Public Sub New(cmd As SqlCommand)
            Me.Cmd = cmd
        End Sub

        ''' <summary>Is the warehouse code in DEPO? An empty code names no warehouse and passes.</summary>
        Public Function Depo(depoKod As String) As Boolean
            If If(depoKod, "").Trim = "" Then Return True
            Return CInt(IrsSql.Komut(Cmd.Connection, Cmd.Transaction, "SELECT COUNT(*) FROM DEPO WHERE DEPKOD=@p0", depoKod.Trim).ExecuteScalar) > 0
        End Function
    End Class
End Namespace
