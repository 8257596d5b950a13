Imports System.Data.SqlClient
Imports System.IO
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Manage
Imports ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup
Imports ObredexCommon.Obredex.Enums
Imports ObredexFaturaForms
Imports ObredexForms

''' <summary>The rules of the libraries that the delivery note jobs rest on.</summary>
Public Class KutuphaneTests
    ''' <summary>
    ''' IF NOT EXISTS lets tests call Kart again with the same codes; an empty carKod writes no
    ''' customer.
    ''' </summary>
    Private Shared Sub Kart(stkKod As String, Optional carKod As String = "")
        Deger("IF NOT EXISTS (SELECT 1 FROM STKKART WHERE STKKOD=@p0) INSERT INTO STKKART (STKKOD, STKCINSI, STKBIRIM, STKGENKDVNO) VALUES (@p0, @p0, 'ADET', 1)", stkKod)
        If carKod <> "" Then Deger("IF NOT EXISTS (SELECT 1 FROM CARKART WHERE CARKOD=@p0) INSERT INTO CARKART (CARKOD, CARUNVAN) VALUES (@p0, @p0)", carKod)
    End Sub

    Private Shared Function Fis(tip As Integer, stkKod As String, miktar As Decimal, Optional carKod As String = "") As IRSFIS
        ' Totals are derived from the quantity: goods 10x, VAT 2x, grand total 12x. For quantity 2
        ' that is 20, 4 and 24; the 24 is the customer debit expected at 628.
        Dim f As New IRSFIS With {.IRSFISTIPI = tip, .IRSFISTAR = Date.Today, .IRSFISCARKOD = carKod, .IRSFISCARUNVAN = carKod,
                                  .IRSFISANADEPO = "01", .IRSFISMALTOP = miktar * 10, .IRSFISKDVTUTARI = miktar * 2, .IRSFISGENTOPLAM = miktar * 12}
        ' The line price is 10 with VAT 20 %. For quantity 2 this gives line total 20 and VAT 4,
        ' matching the note totals.
        f.IRSHAREKET.Add(New IRSHAR With {.IRSHARKODTIP = 1, .IRSHARSTKKOD = stkKod, .IRSHARSTKCINS = stkKod, .IRSHARDEPOKOD = "01",
                                           .IRSHARMIKTAR = miktar, .IRSHARFIYAT = 10, .IRSHARTUTAR = miktar * 10, .IRSHARKDVYUZ = 20})
        Return f
    End Function

    ''' <summary>Saves the note in a transaction the way the note form does.</summary>
    Private Shared Function Yaz(f As IRSFIS) As ManageIrsaliye.Result
        ' Each save has its own connection and transaction. If CreateIrsaliye throws, Commit is
        ' never reached and disposing the connection drops the uncommitted work.
        Using c As New SqlConnection(BaglantiCumlesi)
            c.Open()
            Dim Cmd = c.CreateCommand()
            Cmd.Transaction = c.BeginTransaction()
            ' One note is passed in the list, so element 0 is its result.
            Dim r = New ManageIrsaliye(Cmd, Islemler.MasterName, Islemler.KulKod, Islemler.KulSevNo).CreateIrsaliye(Islemler.SirketName, New List(Of IRSFIS) From {f})(0)
            Cmd.Transaction.Commit()
            Return r
        End Using
    End Function

    ' A new note takes the type's next document number and a stock slip; saving it again updates
    ' the same rows; a type without a stock slip type writes no slip.
    <Fact>
    Public Sub CreateIrsaliye_NumbersStockSlipUpdateAndTypeWithoutSlip()
        Hazirla()
        Kart("KT-STK1")
        ' The type's number counter is read first. The new note must get a number above it, and
        ' that number becomes the new counter.
        Dim Onceki = CLng(Deger("SELECT IRSFTEVRAKNO FROM IRSFISTIP WHERE IRSFTNO=2"))
        Dim f = Fis(2, "KT-STK1", 3)
        Dim r = Yaz(f)
        Assert.True(CLng(r.EvrakNo1) > Onceki)
        Assert.Equal(CLng(r.EvrakNo1), CLng(Deger("SELECT IRSFTEVRAKNO FROM IRSFISTIP WHERE IRSFTNO=2")))
        Assert.True(r.StkRefNo > 0)
        Assert.Equal(r.StkRefNo, CInt(Deger("SELECT STKFISREFNO FROM STKFIS WHERE STKFISIRSREFNO=@p0", r.RefNo)))
        ' The note of type 2 must write its stock slip line with direction 2.
        Assert.Equal(2, CInt(Deger("SELECT STKHARGCFLAG FROM STKHAR WHERE STKHARREFNO=@p0", r.StkRefNo)))

        f.IRSHAREKET(0).IRSHARMIKTAR = 5
        ' The same IRSFIS object is saved again with quantity 5; the test requires the same ref
        ' and number, not a second note.
        Dim r2 = Yaz(f)
        Assert.Equal(r.RefNo, r2.RefNo)
        Assert.Equal(r.EvrakNo1, r2.EvrakNo1)
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISTIPI=2 AND IRSFISEVRAKNO1=@p0", r.EvrakNo1)))
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSHAR WHERE IRSHARREFNO=@p0", r.RefNo)))
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM STKFIS WHERE STKFISIRSREFNO=@p0", r.RefNo)))
        ' A sum of 5 shows the old 3 was replaced; a second slip would give 3 + 5 = 8.
        Assert.Equal(5D, CDec(Deger("SELECT SUM(STKHARMIKTAR) FROM STKHAR WHERE STKHARIRSREFNO=@p0", r.RefNo)))

        ' Type 91 is created once, with no stock slip type (IRSFTSTKFTNO 0), both in the company
        ' and the master tables.
        Deger("IF NOT EXISTS (SELECT 1 FROM IRSFISTIP WHERE IRSFTNO=91) INSERT INTO IRSFISTIP (IRSFTNO, IRSFTKOD, IRSFTACIKLAMA, IRSFTONAY, IRSFTEVRAKNO, IRSFTEEVRAKNO, IRSFTSTKFTNO, IRSFTFATFTNO, IRSFTFATKONT) VALUES (91, 'KTSIZ', N'Fişsiz', 0, 0, 'KTS', 0, 2, 1)")
        Deger("IF NOT EXISTS (SELECT 1 FROM MASTERDB..IRSGENFISTIP WHERE IRSGENFTNO=91) INSERT INTO MASTERDB..IRSGENFISTIP (IRSGENFTNO, IRSGENFTADI, IRSGENFTTIP, IRSGENFTIADE, IRSGENFTSTK, IRSGENFTKAYONC) VALUES (91, N'Fişsiz', 2, 0, 0, 1)")
        Dim r3 = Yaz(Fis(91, "KT-STK1", 2))
        Assert.Equal(0, r3.StkRefNo)
        Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM STKFIS WHERE STKFISIRSREFNO=@p0", r3.RefNo)))
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSHAR WHERE IRSHARREFNO=@p0", r3.RefNo)))
    End Sub

    ' The stock balance is recomputed from the movements left after a stock slip is deleted.
    <Fact>
    Public Sub Mizan_BalanceRecomputedAfterStockSlipDeleted()
        Hazirla()
        Kart("KT-MIZ")
        Yaz(Fis(1, "KT-MIZ", 10))
        Dim Cikis = Yaz(Fis(2, "KT-MIZ", 4))
        ' Ten in by a type 1 note and four out by a type 2 note leave a balance of 6.
        Assert.Equal(6D, CDec(Deger("SELECT STKMIZBAKIYE FROM STKMIZAN WHERE STKMIZSTKKOD='KT-MIZ' AND STKMIZDEPOKOD='01'")))
        ' Deleting the slip lines directly leaves STKMIZAN at 6 until Mizan.Stok recomputes it to
        ' 10, with out quantity 0.
        Deger("DELETE FROM STKHAR WHERE STKHARREFNO=@p0", Cikis.StkRefNo)
        Using c As New SqlConnection(BaglantiCumlesi)
            c.Open()
            Dim Cmd = c.CreateCommand()
            Cmd.Transaction = c.BeginTransaction()
            Dim m As New Mizan(Cmd)
            m.Stok("KT-MIZ")
            Cmd.Transaction.Commit()
        End Using
        Assert.Equal(10D, CDec(Deger("SELECT STKMIZBAKIYE FROM STKMIZAN WHERE STKMIZSTKKOD='KT-MIZ' AND STKMIZDEPOKOD='01'")))
        Assert.Equal(0D, CDec(Deger("SELECT STKMIZCIKMIK FROM STKMIZAN WHERE STKMIZSTKKOD='KT-MIZ' AND STKMIZDEPOKOD='01'")))
    End Sub

    ' A right whose row says 0, or that has no row, is refused; with Mesaj the user is told.
    <Fact>
    Public Sub Yetki_RefusedRightReturnsFalse()
        Hazirla()
        Dim y As New Obredex.Yetki.Controls("ADMIN", Islemler.Command)
        Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=0 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6 AND YETKINO=5")
        Try
            ' Only right 5 was revoked, so Yazdirma is refused while Ekle still passes. Number 99
            ' has no row and is refused too.
            Assert.False(y.Irsaliye(Obredex.Yetki.Irsaliye.Yazdirma, False))
            Assert.True(y.Irsaliye(Obredex.Yetki.Irsaliye.Ekle, False))
            Assert.False(y.Irsaliye(99, False))
            Dim Metin As New List(Of String)
            ' Onayla(Metin) collects the text of the next message, so the refusal with Mesaj True
            ' can be checked.
            Onayla(Metin)
            Assert.False(y.Irsaliye(Obredex.Yetki.Irsaliye.Yazdirma, True))
            Assert.Contains("Yetki", Metin.Single)
        Finally
            Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=1 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6 AND YETKINO=5")
        End Try
        ' The same object allows the right again after the row is restored, so it reads the row on
        ' each call rather than once in its constructor.
        Assert.True(y.Irsaliye(Obredex.Yetki.Irsaliye.Yazdirma, False))
    End Sub

    ' Restriction rows become " AND (...)" fragments that filter the query they are added to;
    ' a code without rows gives the neutral "".
    <Fact>
    Public Sub Kisit_RowGivesItsSqlNoneGivesNeutral()
        Hazirla()
        Deger("DELETE FROM MASTERDB..KISIT WHERE KISITKOD='KTKISIT'")
        ' Two rows are written: module 6 filters note types, and module 2 filters customer codes
        ' by the LIKE pattern.
        Deger("INSERT INTO MASTERDB..KISIT (KISITKOD, KISITMODUL, KISITTIP, KISITSIRA, KISITSART) VALUES ('KTKISIT', 6, 1, 1, 'IRSFISTIPI IN (91)')")
        Deger("INSERT INTO MASTERDB..KISIT (KISITKOD, KISITMODUL, KISITTIP, KISITSIRA, KISITSART) VALUES ('KTKISIT', 2, 1, 1, 'CARKOD LIKE ''KT-%''')")
        Dim k As New Obredex.Kisit.Controls("KTKISIT", Islemler.Command)
        Dim Irs = k.ModulKontrol(Moduller.Irsaliye, 1)
        Assert.Equal(" AND (IRSFISTIPI IN (91))", Irs)
        ' Equal counts show the fragment can be appended unchanged to a query that ends in a WHERE
        ' clause.
        Assert.Equal(CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISTIPI=91")), CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE 1=1" & Irs)))
        ' The second Kart call finds the stock card already there and adds only the customer
        ' KIS-DIS.
        Kart("KT-STK2", "KT-KIS") : Kart("KT-STK2", "KIS-DIS")
        Yaz(Fis(2, "KT-STK2", 1, "KT-KIS")) : Yaz(Fis(2, "KT-STK2", 1, "KIS-DIS"))
        ' The customer row's condition is applied to IRSFISCARKOD: KIS-DIS fails LIKE 'KT-%',
        ' KT-KIS passes.
        Dim Cari = k.ExistsSorgu("IRSFISCARKOD")
        Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISCARKOD='KIS-DIS'" & Cari)))
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISCARKOD='KT-KIS'" & Cari)))
        Dim Yok As New Obredex.Kisit.Controls("KTYOK", Islemler.Command)
        Assert.Equal("", Yok.ModulKontrol(Moduller.Irsaliye, 1))
        Assert.Equal("", Yok.ExistsSorgu("IRSFISCARKOD"))
    End Sub

    ' A date in an open period passes; one inside a closed period of the module (or of all
    ' modules) is refused with a message; another module's closed period does not matter.
    <Fact>
    Public Sub DonemKontrol_OpenPeriodTrueClosedFalse()
        Hazirla()
        ' The closed periods are module 6 in 2090 and module 3 in 2091.
        Deger("INSERT INTO DONEM (DONEMMODUL, DONEMBASTAR, DONEMBITTAR, DONEMACIK) VALUES (6, '2090-01-01', '2090-12-31', 0)")
        Deger("INSERT INTO DONEM (DONEMMODUL, DONEMBASTAR, DONEMBITTAR, DONEMACIK) VALUES (3, '2091-01-01', '2091-12-31', 0)")
        Assert.True(Obredex.Params.Controls.DonemKontrol(#6/1/2080#, Moduller.Irsaliye))
        ' 2091 is closed only for module 3, so the Irsaliye check still passes.
        Assert.True(Obredex.Params.Controls.DonemKontrol(#6/1/2091#, Moduller.Irsaliye))
        Dim Metin As New List(Of String)
        Onayla(Metin)
        Assert.False(Obredex.Params.Controls.DonemKontrol(#6/1/2090#, Moduller.Irsaliye))
        ' The message shows the refused date in day.month.year form.
        Assert.Contains("01.06.2090", Metin.Single)
        ' Onayla is armed again on the same list, so the second message is added as Metin(1).
        Onayla(Metin)
        Assert.False(Obredex.Params.Controls.DonemKontrol(#6/1/2150#, Moduller.Irsaliye))
        Assert.NotNull(Metin(1))
    End Sub

    ' Invoicing a note (as the note form does) writes FATFIS / FATHAR, marks the note and posts
    ' the customer's debit; an invoiced or a cancelled note is refused.
    <Fact>
    Public Sub FaturaKayit_MarksNotePostsCarharRefusesInvoicedAndCancelled()
        Hazirla()
        Kart("KT-STK3", "KT-FAT")
        Dim r = Yaz(Fis(2, "KT-STK3", 2, "KT-FAT"))
        ' The connection is a new one and the note's ref is the only one in the list; the trailing
        ' 2 is passed as it stands.
        Using f As New FrmFaturalastirma(New List(Of Integer) From {r.RefNo}, New SqlConnection(BaglantiCumlesi), FrmFaturalastirma.FatModul.Irsaliye, Islemler.SirketName, 2)
            f.Show() : Pompala()
            CType(f.Controls.Find("btnKaydet", True)(0), Button).PerformClick()
        End Using
        ' The query requires IRSFISFATFLAG = 1, so a note left unmarked makes the CInt fail.
        Dim FatRef = CInt(Deger("SELECT IRSFISFATREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0 AND IRSFISFATFLAG=1", r.RefNo))
        Assert.Equal("KT-FAT", Deger("SELECT FATFISCARKOD FROM FATFIS WHERE FATFISREFNO=@p0", FatRef).ToString.Trim)
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM FATHAR WHERE FATHARREFNO=@p0 AND FATHARIRSREFNO=@p1", FatRef, r.RefNo)))
        ' The debit is the grand total, 12 x 2 = 24, posted under the invoice's ref.
        Assert.Equal(24D, CDec(Deger("SELECT CARHARBORC FROM CARHAR WHERE CARHARCARKOD='KT-FAT' AND CARHARMODULREFNO=@p0", FatRef)))

        Dim Iptal = Yaz(Fis(2, "KT-STK3", 1, "KT-FAT"))
        Deger("UPDATE IRSFIS SET IRSFISIPTALFLAG=1 WHERE IRSFISREFNO=@p0", Iptal.RefNo)
        For Each Ref In {r.RefNo, Iptal.RefNo}
            Dim Metin As New List(Of String)
            Onayla(Metin)
            Using f As New FrmFaturalastirma(New List(Of Integer) From {Ref}, New SqlConnection(BaglantiCumlesi), FrmFaturalastirma.FatModul.Irsaliye, Islemler.SirketName, 2)
                ' The message is checked before any Show, so the refusal is raised while the form
                ' is built. The invoiced note mentions "Faturası" and the cancelled one mentions
                ' "İptal".
                Assert.Contains(If(Ref = r.RefNo, "Faturası", "İptal"), Metin.Single)
                Assert.False(f.Controls.Find("btnKaydet", True)(0).Enabled)
            End Using
        Next
        ' A single CARHAR row remains for KT-FAT, so neither refused note posted a debit.
        Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM CARHAR WHERE CARHARCARKOD='KT-FAT'")))
    End Sub

    ' The line list's export writes the file the user names: the captions, then one line a row.
    <Fact>
    Public Sub FrmExport_WritesTheGridRows()
        Hazirla()
        Kart("KT-EXP")
        Yaz(Fis(2, "KT-EXP", 1))
        ' A Guid in the file name keeps runs from writing to the same file; the file is deleted at
        ' the end.
        Dim Dosya = Path.Combine(Path.GetTempPath(), "kt-export-" & Guid.NewGuid.ToString("N") & ".csv")
        Using f As New FrmListIrsaliyeKalem(False)
            f.Show() : Pompala()
            Dim Satir = f.GridViewKalemListesi.DataRowCount
            Assert.True(Satir > 0)
            Yanitla(Sub(e)
                        CType(e, FrmExport).txtDosya.Text = Dosya
                        Onayla()
                        CType(e, FrmExport).btnAktar.PerformClick()
                    End Sub)
            f.BarButtonItem4.PerformClick()
            Dim Satirlar = File.ReadAllLines(Dosya)
            ' The file holds one caption line and one line per grid row.
            Assert.Equal(Satir + 1, Satirlar.Length)
            Assert.Contains(Satirlar, Function(s) s.Contains("KT-EXP"))
        End Using
        File.Delete(Dosya)
    End Sub
End Class
