Imports System.Data.SqlClient
Imports ObredexCommon

Public Class FrmIrsaliyeGirisTests
    ' Messages nobody answers in a test are noted and closed after a while, so a test fails instead of hanging.
    Private Shared ReadOnly Mesajlar As New List(Of String)
    Private Shared Bekci As Timer
    Sub New()
        If Bekci IsNot Nothing Then Return
        Dim Gorulen As New Dictionary(Of Form, Date)
        Bekci = New Timer With {.Interval = 500}
        AddHandler Bekci.Tick, Sub()
                                   For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name = "ObredexMesaj" AndAlso x.Visible).ToList()
                                       If Not Gorulen.ContainsKey(m) Then Gorulen(m) = Now
                                       If (Now - Gorulen(m)).TotalSeconds > 4 Then
                                           Mesajlar.Add(m.Controls("lblMesaj").Text) : Console.WriteLine("MESAJ: " & m.Controls("lblMesaj").Text)
                                           m.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
        Bekci.Start()
    End Sub

    Private Shared Function Deger(sql As String, ParamArray p() As Object) As Object
        Using c As New SqlConnection(BaglantiCumlesi)
            c.Open()
            Dim Cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ' A key inside a modal window: no nested message pump, so the dialog can end.
    Private Shared Sub Bas(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ' Opens the form as the start does and makes a new note of the type through btnYeni.
    Private Shared Function YeniIrsaliye(tip As Integer) As FrmIrsaliye
        Dim f As New FrmIrsaliye()
        f.Show() : Pompala()
        Yanitla(Sub(l)
                    Dim g = DirectCast(l, FrmIrsFisTipList)
                    For i = 0 To g.GridView1.DataRowCount - 1
                        If CInt(g.GridView1.GetRowCellValue(i, "IRSFTNO")) = tip Then g.GridView1.FocusedRowHandle = i
                    Next
                    Bas(g.GridControl1, Keys.Enter)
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
            Assert.Equal("20", f.txtIrsFisKdvOrani.Text)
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
    Private Shared Sira As Integer
    Private Shared Function Kod(onek As String) As String
        Sira += 1
        Return onek & Sira & Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
    End Function

    Private Shared Function Izgara(c As Control) As DataGridView
        If TypeOf c Is DataGridView Then Return c
        For Each a As Control In c.Controls
            Dim g = Izgara(a)
            If g IsNot Nothing Then Return g
        Next
        Return Nothing
    End Function

    ' Picks the row of a list window whose first column is kod, as a double-click does.
    Private Shared Sub Sec(f As Form, kod As String)
        Dim l = Izgara(f)
        For r = 0 To l.Rows.Count - 1
            If l.Rows(r).Cells(0).Value IsNot Nothing AndAlso l.Rows(r).Cells(0).Value.ToString.Trim = kod Then
                l.CurrentCell = l.Rows(r).Cells(0)
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New DataGridViewCellEventArgs(0, r)})
                Return
            End If
        Next
        f.Close()
    End Sub

    ' The window an action opens; it is answered by picking kod.
    Private Shared Function Secerek(islem As Action, kod As String) As String
        Dim Ad As String = Nothing
        Yanitla(Sub(l)
                    Ad = l.GetType().Name
                    Sec(l, kod)
                End Sub)
        islem() : Pompala()
        Return Ad
    End Function

    Private Shared Function Hucre(f As FrmIrsaliye, alan As String, Optional satir As Integer = 0) As String
        Return f.GridViewIrsaliyeKalem.GetRowCellValue(satir, alan).ToString.Trim
    End Function

    Private Shared Function Sayi(f As FrmIrsaliye, alan As String, Optional satir As Integer = 0) As Decimal
        Dim d = Hucre(f, alan, satir)
        Return If(d = "", 0D, CDec(d))
    End Function

    ' A customer with two addresses, a delivery term, an identity number and a warning.
    Private Shared Function Cari(Optional uyari As String = "") As String
        Dim k = Kod("CA")
        Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARVERDAIRE, CARVERHESNO, CARIRSADRNO, CARFATADRNO, CARUYARI) VALUES (@p0, @p1, 'KADIKÖY', @p2, 1, 2, @p3)", k, "Ünvan " & k, "7" & k.Substring(k.Length - 5), uyari)
        For n = 1 To 2
            Deger("INSERT INTO ADRESLER (ADRMODUL, ADRKONU, ADRTIP, ADRKOD1, ADRITEMNO, ADRADRES1, ADRIL, ADRILCE) VALUES (2, 1, 1, @p0, @p1, @p2, 'İSTANBUL', @p3)", k, n, "Adres " & n & " " & k, "İlçe" & n)
        Next
        Deger("INSERT INTO MUHKONTROL (MUHKONTMODUL, MUHKONTKOD, MUHKONTISLEM, MUHKONTITEMNO, MUHKONTSTR) VALUES (2, @p0, 7, 3, '2')", k)
        Deger("INSERT INTO KIMLIKLER (KIMKOD, KIMMODUL, KIMITEMNO, KIMMERNISNO) VALUES (@p0, 2, 1, '11111111111')", k)
        Return k
    End Function

    Private Shared Function Stok(Optional kdvno As Integer = 0) As String
        Dim k = Kod("ST")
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
        Dim k = Cari("Dikkat " & Kod("U"))
        Using f = YeniIrsaliye(2)
            Yanitla(Sub(m) CType(m.Controls("btnTamam"), Button).PerformClick())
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

            Dim Kara = Kod("KR")
            Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARKARALISTEFLAG, CARKARALISTEACK) VALUES (@p0, 'Kara', 1, 'Ödeme yok')", Kara)
            Dim Metin As String = Nothing
            Yanitla(Sub(m)
                        Metin = m.Controls("lblMesaj").Text
                        CType(m.Controls("btnTamam"), Button).PerformClick()
                    End Sub)
            f.txtIrsFisCarKod.Text = Kara
            Tus(f.txtIrsFisCarKod, Keys.Enter)
            Assert.Equal("Ödeme yok", Metin)
            Assert.NotEqual("Kara", f.txtIrsFisCarUnvan.Text)

            Dim Iki = Cari()
            Deger("UPDATE CARKART SET CARUNVAN=@p1 WHERE CARKOD=@p0", Iki, "Ünvan ortak " & k)
            Yanitla(Sub(l) Sec(l, Iki))
            f.txtIrsFisCarKod.Text = "ortak " & k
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
        End Using
    End Sub

    ' I5 rules: a barcode, a lot number and a service code typed in the code cell are resolved;
    ' several matching stock codes open the stock list.
    <Fact>
    Public Sub I5_BarcodeLotServiceAndSeveralMatches()
        Hazirla()
        Dim s = Stok()
        Dim b = Kod("BR"), p = Kod("PT"), h = Kod("HZ")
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
        End Using
    End Sub

    ' I7: the line pickers write their pick into the focused line: stock (then resolved),
    ' warehouse, VAT rate, salesperson.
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
        End Using
    End Sub

    ' I7 rules: the VAT, lot, barcode and special code pickers; a picked lot or barcode loads
    ' its item.
    <Fact>
    Public Sub I7_VatLotBarcodeSpecialCodePickers()
        Hazirla()
        Dim s = Stok(), p = Kod("PT"), b = Kod("BR"), o = Kod("OZ")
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
