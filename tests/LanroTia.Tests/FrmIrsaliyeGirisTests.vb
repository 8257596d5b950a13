Imports ObredexCommon

Public Class FrmIrsaliyeGirisTests
    ' Opens the form as the start does and makes a new note of the type through btnYeni.
    Private Shared Function YeniIrsaliye(tip As Integer) As FrmIrsaliye
        Dim f As New FrmIrsaliye()
        f.Show() : Pompala()
        Yanitla(Sub(l)
                    Dim g = DirectCast(l, FrmIrsFisTipList)
                    For i = 0 To g.GridView1.DataRowCount - 1
                        If CInt(g.GridView1.GetRowCellValue(i, "IRSFTNO")) = tip Then g.GridView1.FocusedRowHandle = i
                    Next
                    DiyalogTus(g.GridControl1, Keys.Enter)
                End Sub)
        f.btnYeni.PerformClick() : Pompala()
        Return f
    End Function

    ' I1: the constructor and Load fill the lookups and the user's defaults.
    <Fact>
    Public Sub I1_OpenFillsLookupsAndDefaults()
        Hazirla()
        Using f As New FrmIrsaliye()
            f.Show() : Pompala()
            Assert.True(CType(f.txtSevkAdresNo.Properties.DataSource, DataTable).Rows.Count > 0)
            Assert.True(f.secbirim.Items.Count > 0)
            Assert.Equal(20D, CDec(f.txtIrsFisKdvOrani.Text))
            Assert.NotEqual("", f.lblozkod1.Text)
        End Using
    End Sub

    ' I2: a new note of the picked type gets the type's settings and empty lines.
    <Fact>
    Public Sub I2_NewNoteOfPickedType()
        Hazirla()
        Using f = YeniIrsaliye(2)
            Assert.Equal("2", f.txtIrsFisTipi.Text)
            Assert.Equal("2", f.txtIrsFisGcFlag.Text)
            Assert.Equal(51, f.GridViewIrsaliyeKalem.DataRowCount)
        End Using
    End Sub
    Private Shared Function Hucre(f As FrmIrsaliye, alan As String, Optional satir As Integer = 0) As String
        Return f.GridViewIrsaliyeKalem.GetRowCellValue(satir, alan).ToString.Trim
    End Function

    Private Shared Function Sayi(f As FrmIrsaliye, alan As String, Optional satir As Integer = 0) As Decimal
        Dim d = Hucre(f, alan, satir)
        Return If(d = "", 0D, CDec(d))
    End Function

    ' A customer with two addresses, a delivery term, an identity number and a warning.
    Private Shared Function Cari(Optional uyari As String = "") As String
        Dim k = YeniKod("CA")
        Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARVERDAIRE, CARVERHESNO, CARIRSADRNO, CARFATADRNO, CARUYARI) VALUES (@p0, @p1, 'KADIKÖY', @p2, 1, 2, @p3)", k, "Ünvan " & k, "7" & k.Substring(k.Length - 5), uyari)
        For n = 1 To 2
            Deger("INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRADRES1, ADRIL, ADRILCE) VALUES (2, 1, 1, @p0, @p1, @p2, 'İSTANBUL', @p3)", k, n, "Adres " & n & " " & k, "İlçe" & n)
        Next
        Deger("INSERT INTO MUHKONTROL (MUHKONTMODUL, MUHKONTKOD, MUHKONTISLEM, MUHKONTITEMNO, MUHKONTSTR) VALUES (2, @p0, 7, 3, '2')", k)
        Deger("INSERT INTO KIMLIKLER (KIMKOD, KIMMODUL, KIMITEMNO, KIMMERNISNO) VALUES (@p0, 2, 1, '11111111111')", k)
        Return k
    End Function

    Private Shared Function Stok(Optional kdvno As Integer = 0) As String
        Dim k = YeniKod("ST")
        Deger("INSERT INTO STKKART (STKKOD, STKCINSI, STKBIRIM, STKGENKDVNO) VALUES (@p0, @p1, 'KG', @p2)", k, "Ürün " & k, kdvno)
        Return k
    End Function

    ' Sets a cell of the focused line as the user's edit does (CellValueChanged runs).
    Private Shared Sub Yaz(f As FrmIrsaliye, alan As String, deger As Object, Optional satir As Integer = 0)
        f.GridViewIrsaliyeKalem.FocusedRowHandle = satir
        f.GridViewIrsaliyeKalem.SetRowCellValue(satir, alan, deger)
        Pompala()
    End Sub

    ' I3: a code typed with Enter finds the one customer and fills title, tax data, addresses,
    ' delivery term and balance; a black-listed customer is refused with its reason; several
    ' matches open the customer list; the tax number gives the customer code.
    <Fact>
    Public Sub I3_CustomerSearchFillsTheHeader()
        Hazirla()
        Dim k = Cari("Dikkat " & YeniKod("U"))
        Using f = YeniIrsaliye(2)
            Onayla()
            f.txtIrsFisCarKod.Text = k.ToLower
            Tus(f.txtIrsFisCarKod, Keys.Enter)
            Assert.Equal(k, f.txtIrsFisCarKod.Text)
            Assert.Equal("Ünvan " & k, f.txtIrsFisCarUnvan.Text)
            Assert.Equal("KADIKÖY", f.txtIrsFisVerDaire.Text)
            Assert.Equal("11111111111", f.txtIrsFisTcKimlikNo.Text)
            Assert.Equal("Adres 1 " & k, f.txtSevkAdres.Text)
            Assert.Equal("Adres 2 " & k, f.txtFatAdr1.Text)
            Assert.Equal(2, CInt(f.txtteslimatsekli.EditValue))
            Assert.Equal("7" & k.Substring(k.Length - 5), Deger("SELECT CARVERHESNO FROM CARKART WHERE CARKOD=@p0", k))
            Assert.Equal(k, f.VknTcToCarKod("7" & k.Substring(k.Length - 5)))

            Dim Kara = YeniKod("KR")
            Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARKARALISTEFLAG, CARKARALISTEACK) VALUES (@p0, 'Kara', 1, 'Ödeme yok')", Kara)
            Dim Metin As New List(Of String)
            Onayla(Metin)
            f.txtIrsFisCarKod.Text = Kara
            Tus(f.txtIrsFisCarKod, Keys.Enter)
            Assert.Equal("Ödeme yok", Metin.Single)
            Assert.NotEqual("Kara", f.txtIrsFisCarUnvan.Text)

            Dim Iki = Cari()
            Deger("UPDATE CARKART SET CARUNVAN=@p1 WHERE CARKOD=@p0", Iki, "Ünvan ortak " & k)
            Yanitla(Sub(l) Sec(l, Iki))
            f.txtIrsFisCarKod.Text = k
            Tus(f.txtIrsFisCarKod, Keys.Enter)
            Assert.Equal(Iki, f.txtIrsFisCarKod.Text)
        End Using
    End Sub

    ' I4: the address numbers fill the shipping and invoice address fields, by lookup and by
    ' the address picker.
    <Fact>
    Public Sub I4_AddressNumbersFillTheAddresses()
        Hazirla()
        Dim k = Cari()
        Using f = YeniIrsaliye(2)
            f.txtIrsFisCarKod.Text = k
            Tus(f.txtIrsFisCarKod, Keys.Enter)
            f.txtSevkAdresNo.EditValue = 2 : Pompala()
            Assert.Equal("Adres 2 " & k, f.txtSevkAdres.Text)
            Assert.Equal("İlçe2", f.txtSevkIlce.Text)
            Secerek(Sub() f.txtFatAdresNo.PerformClick(f.txtFatAdresNo.Properties.Buttons(1)), "1")
            Assert.Equal(1, CInt(f.txtFatAdresNo.EditValue))
            Assert.Equal("Adres 1 " & k, f.txtFatAdr1.Text)
        End Using
    End Sub

    ' I5: a stock code typed in the line fills name, unit and VAT; quantity x price gives the
    ' amount.
    <Fact>
    Public Sub I5_LineCodeIsResolvedAndComputed()
        Hazirla()
        Dim s = Stok(4)
        Using f = YeniIrsaliye(2)
            Yaz(f, "IRSHARSTKKOD", s)
            Assert.Equal("Ürün " & s, Hucre(f, "IRSHARSTKCINS"))
            Assert.Equal("KG", Hucre(f, "IRSHARSTKBRM"))
            Assert.Equal(20D, Sayi(f, "IRSHARKDVYUZ"))
            Yaz(f, "IRSHARMIKTAR", 4D)
            Yaz(f, "IRSHARFIYAT", 75D)
            Assert.Equal(300D, Sayi(f, "IRSHARTUTAR"))
            Assert.Equal(60D, CDec(f.txtIrsFisKdvTutari.Text))
            Yaz(f, "IRSHARTUTAR", 100D)
            Assert.Equal(25D, Sayi(f, "IRSHARFIYAT"))
            Yaz(f, "IRSHARMIKTAR", 0D)
            Assert.Equal(0D, Sayi(f, "IRSHARTUTAR"))
        End Using
    End Sub

    ' I5 rules: a barcode, a lot number and a service code typed in the code cell are resolved;
    ' several matching stock codes open the stock list.
    <Fact>
    Public Sub I5_BarcodeLotServiceAndSeveralMatches()
        Hazirla()
        Dim s = Stok()
        Dim b = YeniKod("BR"), p = YeniKod("PT"), h = YeniKod("HZ")
        Deger("INSERT INTO STKBARKOD (STKBARKOD, STKBARSTKKOD) VALUES (@p0, @p1)", b, s)
        Deger("INSERT INTO PARTI (PARTIKOD, PARTIKAYPROG, PARTIKAYKOD) VALUES (@p0, 1, @p1)", p, s)
        Deger("INSERT INTO HIZMET (HIZKOD, HIZADI, HIZBIRIM) VALUES (@p0, 'Nakliye', 'SAAT')", h)
        Dim s2 = Stok()
        Deger("UPDATE STKKART SET STKCINSI=@p1 WHERE STKKOD=@p0", s2, "Ürün " & s & " ikinci")
        Using f = YeniIrsaliye(2)
            Yaz(f, "IRSHARSTKKOD", b, 0)
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 0))
            Assert.Equal(b, Hucre(f, "IRSHARBARKOD", 0))
            Yaz(f, "IRSHARSTKKOD", p, 1)
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 1))
            Assert.Equal(p, Hucre(f, "IRSHARPARTINO", 1))
            Yaz(f, "IRSHARKODTIP", "2", 2)
            Yaz(f, "IRSHARSTKKOD", h, 2)
            Assert.Equal("Nakliye", Hucre(f, "IRSHARSTKCINS", 2))
            Assert.Equal("SAAT", Hucre(f, "IRSHARSTKBRM", 2))
            f.GridViewIrsaliyeKalem.FocusedRowHandle = 3
            Assert.Equal("FrmListStk", Secerek(Sub() f.GridViewIrsaliyeKalem.SetRowCellValue(3, "IRSHARSTKKOD", "Ürün " & s), s2))
            Assert.Equal(s2, Hucre(f, "IRSHARSTKKOD", 3))
            Assert.Equal("Ürün " & s & " ikinci", Hucre(f, "IRSHARSTKCINS", 3))
        End Using
    End Sub

    ' I6: the totals follow the lines: goods, line discounts, VAT base and VAT; the general
    ' discount percent gives the amount and back; ÖTV is added to the base when its flag is on.
    <Fact>
    Public Sub I6_TotalsDiscountsAndOtv()
        Hazirla()
        Dim s = Stok()
        Using f = YeniIrsaliye(2)
            Yaz(f, "IRSHARSTKKOD", s)
            Yaz(f, "IRSHARKDVYUZ", 20D)
            Yaz(f, "IRSHARISKYUZ1", 10D)
            Yaz(f, "IRSHARISKYUZ2", 5D)
            Yaz(f, "IRSHARMIKTAR", 10D)
            Yaz(f, "IRSHARFIYAT", 100D)
            Assert.Equal(1000D, CDec(f.txtIrsFisMalTop.Text))
            Assert.Equal(100D, Sayi(f, "IRSHARISKYTUT1"))
            Assert.Equal(45D, Sayi(f, "IRSHARISKYTUT2"))
            Assert.Equal(145D, CDec(f.txtIrsFisKalIndYTop.Text))
            Assert.Equal(855D, CDec(f.txtIrsFisKdvMatrahi.Text))
            Assert.Equal(171D, CDec(f.txtIrsFisKdvTutari.Text))
            Assert.Equal(1026D, CDec(f.txtIrsFisGenToplam.Text))

            f.txtIskontoYuzde.EditValue = 10D
            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtIskontoYuzde, {EventArgs.Empty})
            Pompala()
            Assert.Equal(85.5D, CDec(f.txtIskontoTutar.EditValue))
            Assert.Equal(769.5D, CDec(f.txtIrsFisKdvMatrahi.Text))
            f.txtIskontoTutar.EditValue = 171D
            GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtIskontoTutar, {EventArgs.Empty})
            Pompala()
            Assert.Equal(20D, CDec(f.txtIskontoYuzde.EditValue))
            Assert.Equal(684D, CDec(f.txtIrsFisKdvMatrahi.Text))

            Yaz(f, "IRSHAROTVORAN", 10D)
            f.txtIrsFisOtvFlag.Checked = True : Pompala()
            Assert.Equal(85.5D, CDec(f.txtIrsFisTopOtv.Text))
            Assert.Equal(769.5D, CDec(f.txtIrsFisKdvMatrahi.Text))
            Assert.Equal(CDec(f.txtIrsFisTopOtv.Text) + CDec(f.txtIrsFisKdvTutari.Text), CDec(f.txtIrsFisEkVergiTop.Text))
        End Using
    End Sub

    ' I6 rules: a foreign price and rate give the local price and amount; the header currency
    ' rate fills the lines.
    <Fact>
    Public Sub I6_CurrencyLine()
        Hazirla()
        Dim s = Stok()
        Using f = YeniIrsaliye(2)
            Yaz(f, "IRSHARSTKKOD", s)
            Yaz(f, "IRSHARMIKTAR", 4D)
            Yaz(f, "IRSHARDOVKUR", 30D)
            Yaz(f, "IRSHARDOVFIYAT", 2.5D)
            Assert.Equal(10D, Sayi(f, "IRSHARDOVTUTAR"))
            Assert.Equal(75D, Sayi(f, "IRSHARFIYAT"))
            Assert.Equal(300D, Sayi(f, "IRSHARTUTAR"))
            Assert.Equal(300D, CDec(f.txtIrsFisMalTop.Text))
            f.txtIrsFisDovKur.EditValue = 40D
            Yaz(f, "IRSHARSTKKOD", s, 1)
            Assert.Equal(40D, Sayi(f, "IRSHARDOVKUR", 1))
            ' A currency code on a line without a rate gives the currency's rate, not the header's.
            Deger("INSERT INTO DOVKUR (DOVKURTAR, DOVKURKOD, DOVKURALIS, DOVKURSATIS) VALUES (@p0, 'USD', 32, 32.5)", Date.Now)
            Yaz(f, "IRSHARDOVKOD", "USD", 2)
            Assert.Equal(32.5D, Sayi(f, "IRSHARDOVKUR", 2))
        End Using
    End Sub

    ' I7: the line pickers write their pick into the focused line: stock (then resolved),
    ' warehouse, salesperson, cost centre, stock by name.
    <Fact>
    Public Sub I7_LinePickers()
        Hazirla()
        Dim s = Stok()
        Using f = YeniIrsaliye(2)
            Dim g = f.GridViewIrsaliyeKalem
            g.FocusedRowHandle = 0
            Assert.Equal("FrmListStk", Secerek(Sub() f.stkkod.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(f.stkkod.Buttons(0))), s))
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD"))
            Assert.Equal("Ürün " & s, Hucre(f, "IRSHARSTKCINS"))
            Dim Depo = Deger("SELECT TOP 1 DEPKOD FROM DEPO").ToString.Trim
            Secerek(Sub() f.depokod.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(f.depokod.Buttons(0))), Depo)
            Assert.Equal(Depo, Hucre(f, "IRSHARDEPOKOD"))
            Dim Sat = Deger("SELECT TOP 1 SATPLSKOD FROM SATPLS").ToString.Trim
            Secerek(Sub() f.saticikod.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(f.saticikod.Buttons(0))), Sat)
            Assert.Equal(Sat, Hucre(f, "IRSHARSATKOD"))
            Dim m = YeniKod("MM")
            Deger("INSERT INTO MASMER (MASMERKOD, MASMERADI) VALUES (@p0, 'M')", m)
            Secerek(Sub() f.masmer.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(f.masmer.Buttons(0))), m)
            Assert.Equal(m, Hucre(f, "IRSHARMASMER"))
            g.FocusedRowHandle = 1
            Secerek(Sub() f.stkcinsi.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(f.stkcinsi.Buttons(0))), s)
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 1))
        End Using
    End Sub

    ' I7 rules: the VAT, lot, barcode and special code pickers; a picked lot or barcode loads
    ' its item, and a lot number not found opens the lot list.
    <Fact>
    Public Sub I7_VatLotBarcodeSpecialCodePickers()
        Hazirla()
        Dim s = Stok(), p = YeniKod("PT"), b = YeniKod("BR"), o = YeniKod("OZ")
        Deger("INSERT INTO PARTI (PARTIKOD, PARTIKAYPROG, PARTIKAYKOD) VALUES (@p0, 1, @p1)", p, s)
        Deger("INSERT INTO STKBARKOD (STKBARKOD, STKBARSTKKOD) VALUES (@p0, @p1)", b, s)
        Deger("INSERT INTO OZKOD (OZKMODUL, OZKNO, OZKOD, OZKACIKLAMA) VALUES (6, 9, @p0, 'Ö')", o)
        Using f = YeniIrsaliye(2)
            Dim Tikla = Sub(r As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit) r.RaiseButtonClick(New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(r.Buttons(0)))
            f.GridViewIrsaliyeKalem.FocusedRowHandle = 0
            Secerek(Sub() Tikla(f.parti), p)
            Assert.Equal(p, Hucre(f, "IRSHARPARTINO"))
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD"))
            Secerek(Sub() Tikla(f.kdv), "3")
            Assert.Equal(10D, Sayi(f, "IRSHARKDVYUZ"))
            Secerek(Sub() Tikla(f.ozelkod), o)
            Assert.Equal(o, Hucre(f, "IRSHAROZKOD"))
            f.GridViewIrsaliyeKalem.FocusedRowHandle = 1
            Secerek(Sub() Tikla(f.barkod), b)
            Assert.Equal(b, Hucre(f, "IRSHARBARKOD", 1))
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 1))
            Assert.Equal("FrmListParti", Secerek(Sub() Yaz(f, "IRSHARPARTINO", YeniKod("YOK"), 2), p))
            Assert.Equal(p, Hucre(f, "IRSHARPARTINO", 2))
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 2))
        End Using
    End Sub

    ' I8: grid tools: add a row above the focused one, delete it, move a line down, row numbers.
    <Fact>
    Public Sub I8_GridTools()
        Hazirla()
        Dim s = Stok()
        Using f = YeniIrsaliye(2)
            Dim g = f.GridViewIrsaliyeKalem
            Yaz(f, "IRSHARSTKKOD", s, 0)
            Dim n = g.DataRowCount
            g.FocusedRowHandle = 0
            f.btnSatirEkle.PerformClick() : Pompala()
            Assert.Equal(n + 1, g.DataRowCount)
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 1))
            g.FocusedRowHandle = 0
            f.btnSatirSil.PerformClick() : Pompala()
            Assert.Equal(n, g.DataRowCount)
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 0))
            g.FocusedRowHandle = 0
            f.btnAsagi.PerformClick() : Pompala()
            Assert.Equal(s, Hucre(f, "IRSHARSTKKOD", 1))
            Assert.Equal("", Hucre(f, "IRSHARSTKKOD", 0))
        End Using
    End Sub
End Class
