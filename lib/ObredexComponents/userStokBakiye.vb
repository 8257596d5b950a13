Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The item's stock per warehouse from the stock movements (STKHAR): entries, exits and what remains.</summary>
Public Class userStokBakiye
    Inherits UserControl

    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}

    Public Sub New()
        Bicim(Grid)
        Controls.Add(Grid)
    End Sub

    ''' <summary>Lists the item's balances; an empty code clears the list.</summary>
    Public Sub Getir(StkKod As String)
        Try
            If StkKod = "" Then
                Grid.DataSource = Nothing
                Exit Sub
            End If
            Grid.DataSource = Tablo("SELECT STKHARDEPOKOD AS Depo, SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR ELSE 0 END) AS Giris, " &
                "SUM(CASE WHEN STKHARGCFLAG=2 THEN STKHARMIKTAR ELSE 0 END) AS Cikis, SUM(CASE WHEN STKHARGCFLAG=1 THEN STKHARMIKTAR ELSE -STKHARMIKTAR END) AS Kalan " &
                "FROM STKHAR WHERE STKHARSTKKOD=@STKKOD AND STKHARIPTALFLAG=0 GROUP BY STKHARDEPOKOD ORDER BY STKHARDEPOKOD", "@STKKOD", StkKod)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
