Imports System.IO

Public Class FrmListIrsaliyeKalemTests
    Private Shared Sub KalemEkle(Ref As Integer, StkKod As String, Iptal As Integer)
        ' Each line gets fixed values: note type 2, code type 1, quantity 3, net price 10 and
        ' direction 2. K1 expects code type 1 to show as "Stok" and direction 2 as "Çıkış", and K2
        ' expects the quantity 3 back in Result.
        Deger("INSERT INTO IRSHAR (IRSHARREFNO, IRSHARTIPI, IRSHARKODTIP, IRSHARSTKKOD, IRSHARMIKTAR, IRSHARNETFIYAT, IRSHARGCFLAG, IRSHARIPTALFLAG, IRSHARTAR) VALUES (@p0, 2, 1, @p1, 3, 10, 2, @p2, '2000-01-01')", Ref, StkKod, Iptal)
    End Sub

    ''' <summary>A sales note of the customer Kod with the lines Kod-1 and Kod-2 (cancelled).</summary>
    Private Shared Function Irsaliye(Kod As String) As Integer
        Deger("INSERT INTO IRSFIS (IRSFISTIPI, IRSFISGCFLAG, IRSFISCARKOD, IRSFISCARUNVAN, IRSFISEVRAKNO1, IRSFISTAR) VALUES (2, 2, @p0, @p1, @p0, '2000-01-01')", Kod, "Unvan " & Kod)
        ' The new note's ref number is taken as the highest IRSFISREFNO. This holds only while ref
        ' numbers grow with each insert and no other insert comes between these two statements.
        Dim Ref = CInt(Deger("SELECT MAX(IRSFISREFNO) FROM IRSFIS"))
        KalemEkle(Ref, Kod & "-1", 0)
        ' The second line is written with the cancel flag 1, so each note gives K1 one cancelled
        ' row and one normal row to compare.
        KalemEkle(Ref, Kod & "-2", 1)
        Return Ref
    End Function

    ''' <summary>
    ''' The match is an exact string comparison on IRSHARSTKKOD, with no trimming.
    ''' </summary>
    Private Shared Function Satir(f As FrmListIrsaliyeKalem, StkKod As String) As Integer
        Dim v = f.GridViewKalemListesi
        ' First throws when no row matches, so a line missing from the grid fails the test here
        ' instead of returning a wrong handle.
        Return Enumerable.Range(0, v.DataRowCount).First(Function(i) v.GetRowCellValue(i, "IRSHARSTKKOD").ToString() = StkKod)
    End Function

    ''' <summary>
    ''' Pompala runs straight after Show, so the caller reads the grid only after that call has
    ''' returned.
    ''' </summary>
    Private Shared Function Ac(Dialog As Boolean) As FrmListIrsaliyeKalem
        Dim f As New FrmListIrsaliyeKalem(Dialog)
        f.Show() : Pompala()
        Return f
    End Function

    ' K1: every line is listed with its note's type name and customer, code type and direction
    ' through their lookups; a cancelled line is painted as cancelled; price columns shown.
    <Fact>
    Public Sub K1_ListsEveryLineWithTypeNameKindsAndCancelledStyle()
        Hazirla()
        Dim Kod = YeniKod("K-")
        Irsaliye(Kod)
        Using f = Ac(False)
            Dim v = f.GridViewKalemListesi
            Dim A = Satir(f, Kod & "-1"), B = Satir(f, Kod & "-2")
            Assert.Equal(Deger("SELECT IRSFTACIKLAMA FROM IRSFISTIP WHERE IRSFTNO=2"), v.GetRowCellValue(A, "IRSTIP"))
            Assert.Equal(Kod, v.GetRowCellValue(A, "IRSFISCARKOD"))
            Assert.Equal("Stok", v.GetRowCellDisplayText(A, "IRSHARKODTIP"))
            Assert.Equal("Çıkış", v.GetRowCellDisplayText(A, "IRSHARGCFLAG"))
            Assert.True(f.colIRSHARNETFIYAT.Visible)
            Dim Renk As New Dictionary(Of Integer, System.Drawing.Color)
            ' Renk is filled only by RowStyle events raised after this handler is attached. If a
            ' handle is never styled, the dictionary indexer throws KeyNotFoundException in the
            ' asserts below.
            AddHandler v.RowStyle, Sub(s, e) Renk(e.RowHandle) = e.Appearance.BackColor
            Dim g = f.GridControl2.Controls.OfType(Of DataGridView)().First()
            ' The cells are read after the handler is attached, so the rows' styles are requested
            ' with the handler in place.
            Dim Yok = g.Rows(A).Cells(0).FormattedValue, Var = g.Rows(B).Cells(0).FormattedValue
            ' An empty BackColor means the row style left the normal line unchanged; only the
            ' cancelled line B gets the Danger fill.
            Assert.True(Renk(A).IsEmpty)
            Assert.Equal(DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger, Renk(B))
        End Using
    End Sub

    ' Without the price right (Fiyat) the price columns are hidden, the others stay.
    <Fact>
    Public Sub Rule_PriceColumnsFollowTheFiyatRight()
        Hazirla()
        ' The right row is cleared in the shared database, so the Finally block below sets it back
        ' for later tests.
        Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=0 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6 AND YETKINO=12")
        Try
            Using f = Ac(False)
                Assert.False(f.colIRSHARNETFIYAT.Visible)
                Assert.False(f.colIRSHARTUTAR.Visible)
                Assert.True(f.colIRSHARMIKTAR.Visible)
            End Using
        Finally
            Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=1 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6 AND YETKINO=12")
        End Try
    End Sub

    ' K2: Enter on a line opens its note in FrmIrsaliye; in dialog mode (toolbar hidden) the line
    ' goes to Result and the dialog answers OK.
    <Fact>
    Public Sub K2_EnterOpensTheNoteAndInDialogModeReturnsTheLine()
        Hazirla()
        Dim Kod = YeniKod("K-")
        Dim Ref = Irsaliye(Kod)
        Using f = Ac(False)
            f.GridViewKalemListesi.FocusedRowHandle = Satir(f, Kod & "-1")
            IzgaraTus(f.GridControl2, Keys.Enter)
            ' Last takes the FrmIrsaliye opened most recently, which is the one Enter just opened.
            Dim Fis = Application.OpenForms.OfType(Of FrmIrsaliye)().Last()
            Assert.Equal(Kod, Fis.txtIrsFisCarKod.Text)
            ' The note form is disposed here so it does not stay open into the dialog-mode part or
            ' later tests.
            Fis.Dispose()
        End Using
        Using g = Ac(True)
            Assert.False(g.Bar2.Visible)
            g.GridViewKalemListesi.FocusedRowHandle = Satir(g, Kod & "-1")
            IzgaraTus(g.GridControl2, Keys.Enter)
            Assert.Equal(DialogResult.OK, g.DialogResult)
            Dim r = g.Result.Single()
            ' Ref and 1 come from Irsaliye and KalemEkle, which writes code type 1 on every line.
            Assert.Equal({Ref, 1}, {r.IrsRefNo, r.KodTipi})
            Assert.Equal(Kod & "-1", r.StkKod)
            Assert.Equal(3D, r.Miktar)
        End Using
    End Sub

    ' K3: refresh shows a new line, export writes the list to a file, New asks the type and
    ' opens a new note, Close closes.
    <Fact>
    Public Sub K3_RefreshExportNewAndClose()
        Hazirla()
        Dim Kod = YeniKod("K-")
        Dim Ref = Irsaliye(Kod)
        Dim f = Ac(False)
        ' Sayi counts the rows before the extra line. After the refresh there must be exactly Sayi
        ' + 1 rows, for example 6 after 5.
        Dim Sayi = f.GridViewKalemListesi.DataRowCount
        KalemEkle(Ref, Kod & "-3", 0)
        f.BarButtonItem1.PerformClick() : Pompala()
        Assert.Equal(Sayi + 1, f.GridViewKalemListesi.DataRowCount)

        Dim Dosya = Path.Combine(Path.GetTempPath(), Kod & ".csv")
        ' The handler is registered before BarButtonItem4 is clicked. It fills the first text box
        ' with the path and arms Onayla before pressing "Dışa Aktar", so any message the export
        ' shows is answered.
        Yanitla(Sub(e)
                    e.Controls.OfType(Of TextBox)().First().Text = Dosya
                    Onayla()
                    e.Controls.OfType(Of Button)().First(Function(b) b.Text = "Dışa Aktar").PerformClick()
                End Sub)
        f.BarButtonItem4.PerformClick()
        Dim Satirlar = File.ReadAllLines(Dosya)
        ' The file holds one caption line plus the Sayi + 1 rows, so it has Sayi + 2 lines; with 5
        ' rows at first that is 7.
        Assert.Equal(Sayi + 2, Satirlar.Length)
        Assert.Contains(Satirlar, Function(s) s.Contains(Kod & "-3"))

        Dim Acilan As Form = Nothing
        ' The type picker's handler registers the note form's handler before pressing Enter,
        ' because Enter is what opens that form.
        Yanitla(Sub(p)
                    Dim l = CType(p, FrmIrsFisTipList)
                    ' Row 0 picks whichever note type the picker lists first.
                    l.GridView1.FocusedRowHandle = 0
                    Yanitla(Sub(n)
                                Acilan = n
                                n.Close()
                            End Sub)
                    DiyalogTus(l.GridControl1, Keys.Enter)
                End Sub)
        f.BarButtonItem5.PerformClick()
        Assert.IsType(Of FrmIrsaliye)(Acilan)

        f.BarButtonItem2.PerformClick() : Pompala()
        Assert.False(f.Visible)
    End Sub
End Class
