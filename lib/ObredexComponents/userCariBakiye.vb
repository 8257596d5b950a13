Imports System.Data
Imports System.Windows.Forms
Imports ObredexCommon

''' <summary>The customer's balance from the customer movements (CARHAR): debit, credit and their difference.</summary>
Public Class userCariBakiye
    Inherits UserControl

    Private ReadOnly lblBorc As New Label With {.AutoSize = True}
    Private ReadOnly lblAlacak As New Label With {.AutoSize = True}
    Private ReadOnly lblBakiye As New Label With {.AutoSize = True, .Font = New Drawing.Font(Drawing.SystemFonts.DefaultFont, Drawing.FontStyle.Bold)}

    Public Sub New()
        Dim p As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        p.Controls.Add(New Label With {.Text = "Borç", .AutoSize = True}) : p.Controls.Add(lblBorc)
        p.Controls.Add(New Label With {.Text = "Alacak", .AutoSize = True}) : p.Controls.Add(lblAlacak)
        p.Controls.Add(New Label With {.Text = "Bakiye", .AutoSize = True}) : p.Controls.Add(lblBakiye)
        Controls.Add(p)
        ' The initial empty call shows zero in all three labels before any customer is chosen.
        Getir("")
    End Sub

    ''' <summary>Shows the balance of the customer; an empty code clears the panel.</summary>
    Public Sub Getir(CarKod As String)
        Dim borc, alacak As Decimal
        Try
            ' Nothing also counts as empty in a VB string comparison, so both skip the query and
            ' leave debit and credit at 0.
            If CarKod <> "" Then
                Dim dt As DataTable = Tablo("SELECT ISNULL(SUM(CARHARBORC),0) AS BORC, ISNULL(SUM(CARHARALACAK),0) AS ALACAK FROM CARHAR WHERE CARHARCARKOD=@CARKOD", "@CARKOD", CarKod)
                borc = CDec(dt.Rows(0)("BORC")) : alacak = CDec(dt.Rows(0)("ALACAK"))
            End If
        Catch ex As Exception
            ' The labels are still filled below, with zeros for any total not yet read.
            Msg.Hata(ex)
        End Try
        lblBorc.Text = borc.ToString("N2")
        lblAlacak.Text = alacak.ToString("N2")
        ' Only the size of the difference is shown, with its side as a suffix. For example, debit
        ' 1500 and credit 2000 show 500 with two decimals and "(A)". Equal totals show no suffix.
        lblBakiye.Text = Math.Abs(borc - alacak).ToString("N2") & If(borc > alacak, " (B)", If(borc < alacak, " (A)", ""))
    End Sub
End Class
