Imports ObredexCommon
Imports ObredexCommon.Obredex.Enums

Public Class FrmIrsFisTipListTests
    ' T1: the approved types of one direction are listed, the search box filters them (with * as a
    ' wildcard) and its clear button brings the whole list back.
    <Fact>
    Public Sub T1_ListsApprovedTypesOfTheDirectionAndSearches()
        Hazirla()
        Using f As New FrmIrsFisTipList(Eta.Gcflag.Cikis, 0)
            f.Show() : Pompala()
            Dim Hepsi = f.GridView1.DataRowCount
            Assert.True(Hepsi > 0)
            Assert.Equal(CInt(Deger("select count(*) from IRSFISTIP inner join MASTERDB..IRSGENFISTIP on IRSFTNO=IRSGENFTNO where IRSFTONAY=1 and IRSGENFTTIP=@p0", 2)), Hepsi)
            For i = 0 To Hepsi - 1
                Assert.Equal(2, CInt(f.GridView1.GetRowCellValue(i, "IRSGENFTTIP")))
            Next
            Dim Aciklama = f.GridView1.GetRowCellValue(Hepsi - 1, "IRSFTACIKLAMA").ToString()
            f.txtara.Text = Aciklama.Substring(0, 2) & "*" & Aciklama.Substring(Aciklama.Length - 2)
            Pompala()
            Assert.InRange(f.GridView1.DataRowCount, 1, Hepsi)
            Assert.Contains(Aciklama, Enumerable.Range(0, f.GridView1.DataRowCount).Select(Function(i) f.GridView1.GetRowCellValue(i, "IRSFTACIKLAMA").ToString()))
            f.txtara.Text = "yokboyle"
            Pompala()
            Assert.Equal(0, f.GridView1.DataRowCount)
            f.txtara.PerformClick(f.txtara.Properties.Buttons(0))
            Pompala()
            Assert.Equal("", f.txtara.Text)
            Assert.Equal(Hepsi, f.GridView1.DataRowCount)
        End Using
    End Sub

    ' T2: arrow keys wrap between the first and last rows; Enter picks the focused row into
    ' Result and closes with OK; Esc closes without a pick.
    <Fact>
    Public Sub T2_EnterPicksTheRowArrowsWrapEscCloses()
        Hazirla()
        Dim f As New FrmIrsFisTipList()
        f.Show() : Pompala()
        Dim Son = f.GridView1.DataRowCount - 1
        Assert.True(Son > 0)
        f.GridView1.FocusedRowHandle = 0
        Tus(f.GridControl1, Keys.Up)
        Assert.Equal(Son, f.GridView1.FocusedRowHandle)
        Tus(f.GridControl1, Keys.Down)
        Assert.Equal(0, f.GridView1.FocusedRowHandle)
        f.GridView1.FocusedRowHandle = 1
        Dim No = CInt(f.GridView1.GetRowCellValue(1, "IRSFTNO"))
        Tus(f.GridControl1, Keys.Enter)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Single(f.Result)
        Assert.Equal(No, f.Result(0).FisTipNo)
        f.Close()

        Dim g As New FrmIrsFisTipList()
        g.Show() : Pompala()
        Tus(g.GridControl1, Keys.Escape)
        Assert.False(g.Visible)
        Assert.Empty(g.Result)
    End Sub
End Class
