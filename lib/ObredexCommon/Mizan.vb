Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Data.Eta

''' <summary>
''' Stock balances (STKMIZAN: per item and warehouse, incoming, outgoing and balance quantities),
''' recomputed from the stock movements STKHAR that are not cancelled. Runs on the connection and
''' transaction of the command handed in.
''' </summary>
Public Class Mizan
    Private ReadOnly Cmd As SqlCommand

    Public Sub New(cmd As SqlCommand)
        Me.Cmd = cmd
    End Sub

    Public Sub Stok(stkKod As String)
        IrsSql.Komut(Cmd.Connection, Cmd.Transaction, "DELETE FROM STKMIZAN WHERE STKMIZSTKKOD=@p0", stkKod).ExecuteNonQuery()
        IrsSql.Komut(Cmd.Connection, Cmd.Transaction,
            "INSERT INTO STKMIZAN (STKMIZSTKKOD, STKMIZDEPOKOD, STKMIZGIRMIK, STKMIZCIKMIK, STKMIZBAKIYE) " &
            "SELECT STKHARSTKKOD, STKHARDEPOKOD, SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR ELSE 0 END), " &
            "SUM(CASE WHEN STKHARGCFLAG=2 THEN STKHARMIKTAR ELSE 0 END), " &
            "SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR WHEN STKHARGCFLAG=2 THEN -STKHARMIKTAR ELSE 0 END) " &
            "FROM STKHAR WHERE STKHARSTKKOD=@p0 AND STKHARIPTALFLAG=0 GROUP BY STKHARSTKKOD, STKHARDEPOKOD", stkKod).ExecuteNonQuery()
    End Sub
End Class
