Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports ObredexCommon.Islemler
Imports ObredexCommon.Obredex.Data.Eta.Repository
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Enums
Imports ObredexCommon.Obredex.Views

''' <summary>
''' Lists every delivery-note line. In dialog mode it returns the chosen line through Result.
''' </summary>
Public Class FrmListIrsaliyeKalem
    Dim FormDialog As Boolean = False

    Public Sub New(_FormDialog As Boolean)
        InitializeComponent()
        FormDialog = _FormDialog

        Try
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("name", GetType(String))

            dt.Rows.Add(1, "1-Ürün Kartı")
            dt.Rows.Add(2, "2-Hizmet Kartı")
            dt.Rows.Add(3, "3-Açıklama Satırı")
            dt.Rows.Add(4, "4-İndirim Satırı")
            dt.Rows.Add(5, "5-Masraf Satırı")
            dt.Rows.Add(6, "6-Paket Kartı")
            dt.Rows.Add(7, "7-Paket/Stok")
            dt.Rows.Add(8, "8-Paket/Hizmet")
            dt.Rows.Add(9, "9-Demirbaş Kartı")

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This holds the lines picked in dialog mode, with key fields copied out of the grid row.
    ''' </summary>
    Public Result As New List(Of IResult)
    Public Class IResult
        Public Property IrsRefNo As Integer
        Public Property KodTipi As Integer
        Public Property StkKod As String
        Public Property Miktar As Decimal
    End Class

    Dim Msg As New Messages(ApplicationName)
    ''' <summary>
    ''' This is a separate connection built from Command's connection string and used only by Liste.
    ''' </summary>
    Dim Baglan As New SqlConnection(Command.Connection.ConnectionString)
    Dim Yetki As New ObredexCommon.Obredex.Yetki.Controls(KulInfo.KULYETKIKOD, Command)
    Dim Kisit As New ObredexCommon.Obredex.Kisit.Controls(KulInfo.KULKISITKOD, Command)
    Private Sub FrmListIrsaliyeKalem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Dialog mode is a picker, so the toolbar actions are hidden.
            If FormDialog Then
                Bar2.Visible = False
            Else
                Bar2.Visible = True
            End If

            ' The layout is restored before editors and permissions are applied, so those settings
            ' are not overwritten by it.
            Dim Save As New SaveRestore(LayoutPath, KulKod)
            Save.EventObject(GridViewKalemListesi, Me.Name)

            Dim G2 As New Grid(GridViewKalemListesi, BarManager1)
            G2.ListeAyar(50, True)

            GridViewKalemListesi.OptionsView.EnableAppearanceEvenRow = False

            colIRSHARKODTIP.ColumnEdit = New KodTipGrid
            colIRSHARGCFLAG.ColumnEdit = New GcFlagGrid

            ObredexCommon.Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR2, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR3, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR4, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)
            ObredexCommon.Obredex.Editors.HaneBoy.Column(colIRSHARMIKTAR5, ObredexCommon.Islemler.HaneBoy.Miktar, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)

            Liste()
            ' This runs after the saved layout is restored, so permission-driven visibility wins
            ' over whatever the user saved.
            YetkiKontrol()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub


    Public Sub YetkiKontrol()
        Try
            Dim bFiyatYetki As Boolean = False

            bFiyatYetki = Yetki.Irsaliye(12, False)

            ' Only columns whose Tag contains FIYAT are touched. Columns with no Tag keep their
            ' designer or layout settings.
            For Each col As GridColumn In GridViewKalemListesi.Columns
                If col.Tag IsNot Nothing Then
                    If col.Tag.ToString.Contains("FIYAT") Then
                        col.Visible = bFiyatYetki
                        col.OptionsColumn.ShowInCustomizationForm = bFiyatYetki
                    End If
                End If
            Next

            For Each col As GridColumn In GridViewKalemListesi.Columns
                If col.Tag IsNot Nothing Then
                    If col.Tag.ToString.Contains("FIYAT") Then
                        ObredexCommon.Obredex.Editors.HaneBoy.Column(col, ObredexCommon.Islemler.HaneBoy.Fiyat, ObredexCommon.Obredex.Editors.HaneBoy.ButtonType.None)
                    End If
                End If
            Next

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Public Sub Liste()
        Try
            ' Baglan is one connection reused by every refresh. Closing first lets a refresh after
            ' a failed Fill reopen it.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()

            Dim cmd As New SqlCommand
            cmd.Connection = Baglan

            Dim KisitKod = Kisit.ModulKontrol(Moduller.Irsaliye, 1).ToString
            ' KisitKod is pasted straight after WHERE 1=1, so it must be empty or start with AND.
            ' The BIT casts feed the check-box columns IRSHARIADE2 and IRSHARIPTALFLAG2. The raw
            ' IRSHARIPTALFLAG also comes through SELECT * and is read by RowStyle. LEFT JOIN keeps
            ' lines with no matching IRSFIS, whose header columns then come back null.
            cmd.CommandText = "SELECT *,(SELECT IRSFTACIKLAMA FROM " & SirketName & "..IRSFISTIP WHERE IRSFTNO=IRSHARTIPI) IRSTIP,
                                cast(IRSHARIADE as BIT) IRSHARIADE2,
                                cast(IRSHARIPTALFLAG as BIT) IRSHARIPTALFLAG2
                                FROM " & SirketName & "..IRSHAR  WITH(NOLOCK)  
                                LEFT JOIN " & SirketName & "..IRSFIS WITH(NOLOCK) ON IRSHAR.IRSHARREFNO=IRSFIS.IRSFISREFNO 
 WHERE 1=1 " & KisitKod & "  ORDER BY IRSHARTAR,IRSHARREFNO,IRSHARSIRANO"

            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)
            GridControl2.DataSource = dt

            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            GridViewKalemListesi_DoubleClick(sender, e)
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewKalemListesi_DoubleClick(sender As Object, e As EventArgs) Handles GridViewKalemListesi.DoubleClick
        Try
            ' A negative handle, such as a group row, is filtered below before dr is used.
            Dim dr As DataRow = GridViewKalemListesi.GetDataRow(GridViewKalemListesi.FocusedRowHandle)


            If GridViewKalemListesi.FocusedRowHandle >= 0 Then
                If FormDialog Then
                    ' Each pick is appended and Result is never cleared here. The caller reads the
                    ' list after the dialog closes.
                    Result.Add(New IResult With {
                        .IrsRefNo = dr("IRSHARREFNO").ToString,
                        .KodTipi = dr("IRSHARKODTIP").ToString,
                        .Miktar = CDec(CDec(dr("IRSHARMIKTAR")).ToString),
                        .StkKod = dr("IRSHARSTKKOD").ToString
                        })

                    ' Setting DialogResult on a modal form closes it and returns OK to the caller.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK

                Else
                    Dim FormIrsaliye = New FrmIrsaliye()
                    ' This opens the parent note of the focused line by its IRSHARREFNO, without
                    ' blocking this list.
                    FormIrsaliye.eski_irsaliye(dr("IRSHARREFNO").ToString)
                    FormIrsaliye.Show()
                End If

            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewKalemListesi_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewKalemListesi.KeyDown
        Try

            ' In dialog mode the toolbar is hidden, so Enter (pick) and Escape (leave) are the
            ' keyboard route.
            If e.KeyCode = Keys.Enter Then
                GridViewKalemListesi_DoubleClick(sender, e)
            End If

            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            Dim Export As New ObredexForms.FrmExport(GridViewKalemListesi, "Irsaliye Kalem Listesi")
            Export.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Liste()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem5_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem5.ItemClick
        Try

            Dim FormIrsFisTipList = New FrmIrsFisTipList
            Dim drResult As DialogResult = FormIrsFisTipList.ShowDialog()
            If drResult = System.Windows.Forms.DialogResult.OK Then

                ' The type list is assumed to return at least one entry when it reports OK.
                Dim IrsFistTip As Integer = FormIrsFisTipList.Result(0).FisTipNo
                Dim FormIrsaliye = New FrmIrsaliye()
                FormIrsaliye.yeni_irsaliye(IrsFistTip)
                FormIrsaliye.ShowDialog()
            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewKalemListesi_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridViewKalemListesi.RowStyle
        Try
            If e.RowHandle >= 0 Then
                ' This reads the raw IRSHARIPTALFLAG, not the BIT alias, so only a trimmed value
                ' of "1" paints the row as cancelled.
                Dim IptalFlag As String = GridViewKalemListesi.GetRowCellValue(e.RowHandle, "IRSHARIPTALFLAG").ToString.Trim

                If IptalFlag = "1" Then
                    e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                    e.Appearance.ForeColor = Color.White
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridViewKalemListesi_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles GridViewKalemListesi.CustomColumnDisplayText
        Try
            If e.Column.FieldName = "IRSFISVADETAR" Or e.Column.FieldName = "IRSHARTAR" Then
                ' A date in year 1900 is treated as empty, so such dates and nulls both show
                ' blank.
                e.DisplayText = If(Not (IsDBNull(e.Value) Or e.Value Is Nothing), If(CDate(e.Value).Year = 1900, "", e.Value), "")
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
