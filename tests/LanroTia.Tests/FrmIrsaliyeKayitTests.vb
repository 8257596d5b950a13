Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Models

Public Class FrmIrsaliyeKayitTests
    ''' <summary>
    ''' Question text expected as the first message of a confirmed save, and the text the
    ''' refused-save test answers with cancel; keeping it in one constant lets those tests compare
    ''' against the same string.
    ''' </summary>
    Private Const SorKayit = "Kayıt İşlemini Gerçekleştirmek İstediğinizden Emin misiniz ..."

    ''' <summary>The window that the action opens, closed again.</summary>
    Private Shared Function Acilan(islem As Action) As Form
        ' Stays Nothing if the callback is never handed a form, so a caller's type check then
        ' fails instead of finding a stale window.
        Dim a As Form = Nothing
        ' The callback is registered before the action runs, so the window that the action opens
        ' can be caught; it keeps a reference to that form and closes it at once.
        Yanitla(Sub(l)
                    a = l
                    l.Close()
                End Sub)
        ' The form is read only after both the action and Pompala have returned.
        islem() : Pompala()
        Return a
    End Function

    Private Shared Sub Tikla(f As Form, metin As String)
        ' Matching is exact and case-sensitive; First throws if no button anywhere under the form
        ' has that text. When several do, the earliest in Controls order is clicked.
        Dim b = Butonlar(f).First(Function(x) x.Text = metin)
        b.PerformClick()
    End Sub

    Private Shared Function Butonlar(c As Control) As IEnumerable(Of Button)
        ' Depth-first over child collections: a Button is yielded without searching its own
        ' children, and any other control is searched recursively, so buttons inside panels and
        ' group boxes are found.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is Button, {CType(x, Button)}, Butonlar(x)))
    End Function

    Private Shared Function Kaydet(f As FrmIrsaliye) As List(Of String)
        ' The list Pencereler returns for the click is what the tests compare with the message
        ' texts, e.g. the question followed by the success text.
        Return Pencereler(Sub() f.btnKaydet.PerformClick())
    End Function

    ''' <summary>
    ''' The caller owns the returned form and disposes it, usually with Using.
    ''' </summary>
    Private Shared Function Kayitli(k As String) As FrmIrsaliye
        Dim f = IrsaliyeFormu(k)
        Kaydet(f)
        ' The only success check here is a non-empty reference number on the form; the tests that
        ' follow parse it with CInt.
        Assert.NotEqual("", f.txtIrsFisRefNo.Text)
        Return f
    End Function

    ' I9: the header pickers fill their fields, and Degistir copies the warehouse and due date
    ' to the lines after the question.
    <Fact>
    Public Sub I9_HeaderPickersAndDegistir()
        Hazirla()
        ' One fresh code k keys every lookup row below, so each picker can find the row it is
        ' given.
        Dim k = Kartlar()
        Deger("INSERT INTO TASIYICI (TASKOD, TASUNVAN, TASVERHESNO, TASEKCHAR1) VALUES (@p0, 'Taşıyıcı A', '1234567890', '34 AB 1')", k)
        Deger("INSERT INTO SURUCU (SURUCUKOD, SURUCUADI, SURUCUSOYADI, SURUCUKIMLIKNO, SURUCUARACPLAKA) VALUES (@p0, 'Ali', 'Veli', '12345678901', '06 CD 2')", k)
        Deger("INSERT INTO OZKOD (OZKMODUL, OZKNO, OZKOD, OZKACIKLAMA) VALUES (6, 2, @p0, 'Ö')", k)
        Deger("INSERT INTO MASMER (MASMERKOD, MASMERADI) VALUES (@p0, 'M')", k)
        ' The same k fills both PARTIKOD and PARTIKAYKOD through the repeated @p0.
        Deger("INSERT INTO PARTI (PARTIKOD, PARTIKAYPROG, PARTIKAYKOD) VALUES (@p0, 1, @p0)", k)
        Deger("INSERT INTO ARACPLAKA (ARACPLAKA, ARACACIKLAMA) VALUES (@p0, 'Kamyon')", k)
        Using f = IrsaliyeFormu(k)
            Sec(f.txtIrsFisAnaDepo, "01") : Assert.Equal("01", f.txtIrsFisAnaDepo.Text)
            Sec(f.txtIrsFisSatKod, "001") : Assert.Equal("001", f.txtIrsFisSatKod.Text)
            Sec(f.txtIrsFisKontKod, "001") : Assert.Equal("001", f.txtIrsFisKontKod.Text)
            Sec(f.txtIrsFisIsyKod, "01") : Assert.Equal("01", f.txtIrsFisIsyKod.Text)
            Sec(f.txtIrsFisMasMer, k) : Assert.Equal(k, f.txtIrsFisMasMer.Text)
            Sec(f.txtIrsFisPartiKod, k) : Assert.Equal(k, f.txtIrsFisPartiKod.Text)
            Sec(f.txtIrsFisOzKod2, k) : Assert.Equal(k, f.txtIrsFisOzKod2.Text)
            ' Picking the carrier fills title, tax number and plate from the TASIYICI row inserted
            ' above.
            Sec(f.txtTasiyiciKod, k)
            Assert.Equal("Taşıyıcı A", f.txtTasiyiciUnvan.Text)
            Assert.Equal("1234567890", f.txtVergiKimlikNo.Text)
            Assert.Equal("34 AB 1", f.txtAracPlaka.Text)
            ' The driver is picked after the carrier, so its plate "06 CD 2" replaces the
            ' carrier's "34 AB 1". In the other order the plate check below would see the
            ' carrier's value.
            Sec(f.txtSurucuKodu, k)
            Assert.Equal("Veli", f.txtSurucuSoyadı.Text)
            Assert.Equal("06 CD 2", f.txtAracPlaka.Text)
            Sec(f.txtAracPlaka, k) : Assert.Equal(k, f.txtAracPlaka.Text)

            ' Buttons(1) is the editor's second button. Exactly one message, the question, must
            ' appear; Single throws on none or several.
            Dim m = Pencereler(Sub() f.txtIrsFisAnaDepo.PerformClick(f.txtIrsFisAnaDepo.Properties.Buttons(1)))
            Assert.Equal("Tüm Depoları Değiştirmek İstediğinizden Emin misiniz ...", m.Single)
            Assert.Equal("01", f.GridViewIrsaliyeKalem.GetRowCellValue(0, "IRSHARDEPOKOD").ToString)
            ' Row 0 takes the header warehouse "01" while row 1 is expected to stay empty.
            Assert.Equal("", f.GridViewIrsaliyeKalem.GetRowCellValue(1, "IRSHARDEPOKOD").ToString)
            f.txtIrsFisVadeTar.EditValue = New Date(2031, 5, 6)
            Pencereler(Sub() f.txtIrsFisVadeTar.PerformClick(f.txtIrsFisVadeTar.Properties.Buttons(1)))
            Assert.Equal(New Date(2031, 5, 6), CDate(f.GridViewIrsaliyeKalem.GetRowCellValue(0, "IRSHARVADETAR")).Date)
        End Using
    End Sub

    ' I10: a saved note writes header, line, totals and stock slip in one go, gets its numbers on
    ' the form, and saving it again updates the same rows.
    <Fact>
    Public Sub I10_SaveWritesNoteAndStockSlipAndUpdatesOnSecondSave()
        Hazirla()
        Dim k = Kartlar()
        Using f = IrsaliyeFormu(k)
            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARSATKOD", "001")
            ' The pair asserted below holds the question and the success text in that order; any
            ' extra or missing message fails the comparison.
            Dim m = Kaydet(f)
            Assert.Equal({SorKayit, "Kayıt İşlemi Başarıyla Tamamlandı ..."}, m)
            Dim Ref = CInt(f.txtIrsFisRefNo.Text)
            Assert.Equal("001", Deger("SELECT IRSHARSATKOD FROM IRSHAR WHERE IRSHARREFNO=@p0", Ref).ToString.Trim)
            Assert.NotEqual("", f.txtIrsFisEvrakNo.Text)
            Assert.Equal(f.txtIrsFisEvrakNo.Text, Deger("SELECT IRSFISEVRAKNO1 FROM IRSFIS WHERE IRSFISREFNO=@p0 AND IRSFISCARKOD=@p1", Ref, k).ToString.Trim)
            ' The line built by IrsaliyeFormu is expected to carry quantity 3, and the stock lines
            ' below must sum to that same 3.
            Assert.Equal(3D, CDec(Deger("SELECT IRSHARMIKTAR FROM IRSHAR WHERE IRSHARREFNO=@p0 AND IRSHARSTKKOD=@p1", Ref, k)))
            Assert.True(CInt(Deger("SELECT COUNT(*) FROM IRSFISTOPLAM WHERE IFTREFNO=@p0", Ref)) > 0)
            Dim Stk = CInt(f.txtIrsFisStkRefNo.Text)
            ' The stock reference shown on the form must match the one stored on the note header.
            Assert.Equal(Stk, CInt(Deger("SELECT IRSFISSTKREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref)))
            Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM STKFIS WHERE STKFISREFNO=@p0", Stk)))
            Assert.Equal(3D, CDec(Deger("SELECT SUM(STKHARMIKTAR) FROM STKHAR WHERE STKHARREFNO=@p0", Stk)))

            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARMIKTAR", 5D)
            Kaydet(f)
            Assert.Equal(Ref, CInt(f.txtIrsFisRefNo.Text))
            Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISCARKOD=@p0", k)))
            Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSHAR WHERE IRSHARREFNO=@p0", Ref)))
            ' Sums over every stock slip of card k, so a left-over first slip would give 3 + 5 = 8
            ' instead of 5.
            Assert.Equal(5D, CDec(Deger("SELECT SUM(STKHARMIKTAR) FROM STKHAR INNER JOIN STKFIS ON STKFISREFNO=STKHARREFNO WHERE STKHARSTKKOD=@p0", k)))
        End Using
    End Sub

    ' Save+New saves and leaves an empty note of the same type; refused checks write nothing.
    <Fact>
    Public Sub SaveNewAndRefusedChecks()
        Hazirla()
        Dim k = Kartlar()
        Using f = IrsaliyeFormu(k)
            Pencereler(Sub() f.btnKaydetYeni.PerformClick())
            Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM IRSFIS WHERE IRSFISCARKOD=@p0", k)))
            Assert.Equal("", f.txtIrsFisRefNo.Text)
            ' The new empty note keeps type "2" from the saved one.
            Assert.Equal("2", f.txtIrsFisTipi.Text)
            Assert.Equal(0D, CDec(f.txtIrsFisGenToplam.EditValue))

            ' Counts every note, so a row written by any of the refused attempts below would
            ' change the total.
            Dim Once = CInt(Deger("SELECT COUNT(*) FROM IRSFIS"))
            f.txtIrsFisCarKod.Text = ""
            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARSTKKOD", k)
            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARMIKTAR", 1D)
            ' Only one message comes back, so a missing customer is refused before the save
            ' question is asked.
            Assert.Equal({"Dikkat Cari Seçimi Yapılmamış." & vbNewLine & "Lütfen Cari Seçimi Yapınız ..."}, Kaydet(f))
            f.txtIrsFisCarKod.Text = k
            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARMIKTAR", 0D)
            ' Quantity 0 is refused the same way, without the question.
            Assert.Equal({"Geçersiz Miktar Girişi ..."}, Kaydet(f))
            f.GridViewIrsaliyeKalem.SetRowCellValue(0, "IRSHARMIKTAR", 1D)
            ' iptal matches the save question, so it is answered with cancel; only the question
            ' comes back and no success text follows.
            Dim m = Pencereler(Sub() f.btnKaydet.PerformClick(), iptal:=Function(t) t = SorKayit)
            Assert.Equal({SorKayit}, m)
            Assert.Equal(Once, CInt(Deger("SELECT COUNT(*) FROM IRSFIS")))
        End Using
    End Sub

    ' I11: a saved note loads back; first / previous / next / last browse within its type; the
    ' list button loads the picked note.
    <Fact>
    Public Sub I11_LoadAndBrowse()
        Hazirla()
        Dim k1 = Kartlar(), k2 = Kartlar()
        Dim r1, r2 As Integer
        ' Both forms are disposed once their reference numbers are read; browsing is checked on a
        ' fresh form.
        Using a = Kayitli(k1), b = Kayitli(k2)
            r1 = CInt(a.txtIrsFisRefNo.Text) : r2 = CInt(b.txtIrsFisRefNo.Text)
        End Using
        Using f As New FrmIrsaliye()
            f.Show() : Pompala()
            f.eski_irsaliye(r1)
            Assert.Equal(k1, f.txtIrsFisCarKod.Text)
            Assert.Equal("Müşteri " & k1, f.txtIrsFisCarUnvan.Text)
            Assert.Equal(k1, f.GridViewIrsaliyeKalem.GetRowCellValue(0, "IRSHARSTKKOD").ToString.Trim)
            ' The stored IRSFISSAAT value must be a prefix of the time text shown on the form.
            Assert.StartsWith(Deger("SELECT IRSFISSAAT FROM IRSFIS WHERE IRSFISREFNO=@p0", r1).ToString, f.txtIrsFisSaat.Text)
            ' Grand total minus VAT gives the net 30 expected for the line that Kayitli saves.
            Assert.Equal(30D, CDec(f.txtIrsFisGenToplam.EditValue) - CDec(f.txtIrsFisKdvTutari.EditValue))
            ' Next from r1 lands on r2, the note saved right after it with the same type.
            Pencereler(Sub() f.btnSonraki.PerformClick())
            Assert.Equal(r2, CInt(f.txtIrsFisRefNo.Text))
            Assert.Equal(k2, f.txtIrsFisCarKod.Text)
            Pencereler(Sub() f.btnOnceki.PerformClick())
            Assert.Equal(r1, CInt(f.txtIrsFisRefNo.Text))
            Pencereler(Sub() f.btnSonIrsaliye.PerformClick())
            Assert.Equal(CInt(Deger("SELECT MAX(IRSFISREFNO) FROM IRSFIS WHERE IRSFISTIPI=2")), CInt(f.txtIrsFisRefNo.Text))
            ' At the last type-2 note, Next yields the single not-found message.
            Assert.Equal({"Kayıt Bulunamadı ..."}, Pencereler(Sub() f.btnSonraki.PerformClick()))
            Pencereler(Sub() f.btnIlkIrsaliye.PerformClick())
            Assert.Equal(CInt(Deger("SELECT MIN(IRSFISREFNO) FROM IRSFIS WHERE IRSFISTIPI=2")), CInt(f.txtIrsFisRefNo.Text))

            ' The callback focuses the list row whose IRSFISREFNO equals r2, then presses Enter on
            ' the grid. If no row matches, focus stays where it was and the check below fails.
            Yanitla(Sub(l)
                        Dim g = DirectCast(l, FrmListIrsaliye).GridViewIrsaliyeListesi
                        For i = 0 To g.DataRowCount - 1
                            If CInt(g.GetRowCellValue(i, "IRSFISREFNO")) = r2 Then g.FocusedRowHandle = i
                        Next
                        Tus(DirectCast(l, FrmListIrsaliye).GridControl1, Keys.Enter)
                    End Sub)
            f.btnListe.PerformClick() : Pompala()
            Assert.Equal(r2, CInt(f.txtIrsFisRefNo.Text))
        End Using
    End Sub

    ' I12: cancelling marks the note, lines and totals, deletes the stock slip and frees orders.
    <Fact>
    Public Sub I12_CancelMarksNoteAndDeletesStockSlip()
        Hazirla()
        Dim k = Kartlar()
        Using f = Kayitli(k)
            Dim Ref = CInt(f.txtIrsFisRefNo.Text), Stk = CInt(f.txtIrsFisStkRefNo.Text)
            ' An order linked to this note with flag 1; after cancelling, its flag must read 0.
            Deger("INSERT INTO SIPFIS (SIPFISCARKOD, SIPFISIRSREFNO, SIPFISIRSFLAG) VALUES (@p0, @p1, 1)", k, Ref)
            ' A balance row for card k in warehouse '99'; after cancelling, no STKMIZAN row for k
            ' may remain, this one included.
            Deger("INSERT INTO STKMIZAN (STKMIZSTKKOD, STKMIZDEPOKOD, STKMIZBAKIYE) VALUES (@p0, '99', 99)", k)
            Dim m = Pencereler(Sub() f.btnIptal.PerformClick())
            ' Cancelling asks first and then confirms, giving exactly two messages in this order.
            Assert.Equal({"Kaydı İptal Etmek İstediğinizden Emin misiniz ...", "Kayıt Başarıyla İptal Edildi ..."}, m)
            Assert.Equal(1, CInt(Deger("SELECT IRSFISIPTALFLAG FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref)))
            ' The note keeps no stock reference (0) once its stock slip and stock lines are
            ' deleted.
            Assert.Equal(0, CInt(Deger("SELECT IRSFISSTKREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref)))
            Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM IRSHAR WHERE IRSHARREFNO=@p0 AND IRSHARIPTALFLAG<>1", Ref)))
            Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM IRSFISTOPLAM WHERE IFTREFNO=@p0 AND IFTIPTALFLAG<>1", Ref)))
            Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM STKFIS WHERE STKFISREFNO=@p0", Stk)))
            Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM STKHAR WHERE STKHARREFNO=@p0", Stk)))
            Assert.Equal(0, CInt(Deger("SELECT SIPFISIRSFLAG FROM SIPFIS WHERE SIPFISCARKOD=@p0", k)))
            Assert.Equal(0, CInt(Deger("SELECT COUNT(*) FROM STKMIZAN WHERE STKMIZSTKKOD=@p0", k)))
            Assert.True(f.txtFatFisIptalFlag.Checked)

            ' A cancelled note can be neither cancelled again, changed nor invoiced.
            Assert.Equal({"Ekrandaki İrsaliye Zaten İptal Edilmiş ..."}, Pencereler(Sub() f.btnIptal.PerformClick()))
            ' Each refusal gives exactly one message and no question.
            Assert.Equal({"İptal Edilmiş İrsaliye Üzerinde Değişiklik Yapılamaz ..."}, Kaydet(f))
            Assert.Equal({"İptal Edilmiş İrsaliye Faturalaştırılamaz ..."}, Pencereler(Sub() f.btnFaturalastir.PerformClick()))
        End Using
    End Sub

    ' I13: print opens the design list of the note; the stock slip button opens the linked slip.
    <Fact>
    Public Sub I13_PrintAndLinkedStockSlip()
        Hazirla()
        Using f = Kayitli(Kartlar())
            ' IsType requires the exact window type, not a subclass.
            Assert.IsType(Of ObredexForms.FrmListDizaynTip)(Acilan(Sub() f.btnYazdir.PerformClick()))
            Assert.IsType(Of ObredexStokForms.FrmStkFis)(Acilan(Sub() f.txtIrsFisStkRefNo.PerformClick(f.txtIrsFisStkRefNo.Properties.Buttons(0))))
            ' The note has no invoice yet, so the invoice-link button only shows its message.
            Assert.Equal({"Fatura Bağlantısı Bulunamadı ..."}, Pencereler(Sub() f.txtIrsFisFatRefNo.PerformClick(f.txtIrsFisFatRefNo.Properties.Buttons(0))))
        End Using
    End Sub

    ' I14: invoicing the note through the type picker and the invoicing form marks it invoiced;
    ' a second invoice is refused.
    <Fact>
    Public Sub I14_InvoiceThisNote()
        Hazirla()
        Using f = Kayitli(Kartlar())
            Dim Ref = CInt(f.txtIrsFisRefNo.Text)
            ' The outer callback gets the type picker. Inside it, a second callback is registered
            ' before Sec picks type 2, so it is ready for the invoicing window that follows. That
            ' window's button is clicked with its messages collected, and then it is closed.
            Yanitla(Sub(l)
                        Yanitla(Sub(w)
                                    Pencereler(Sub() Tikla(w, "Faturalaştır"))
                                    w.Close()
                                End Sub)
                        Sec(l, "2")
                    End Sub)
            f.btnFaturalastir.PerformClick() : Pompala()
            Assert.Equal(1, CInt(Deger("SELECT IRSFISFATFLAG FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref)))
            Dim Fat = CInt(Deger("SELECT IRSFISFATREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref))
            Assert.Equal(1, CInt(Deger("SELECT COUNT(*) FROM FATFIS WHERE FATFISREFNO=@p0", Fat)))
            ' Saving again after invoicing must keep both the invoice flag and the same invoice
            ' reference.
            Kaydet(f)
            Assert.Equal(Fat, CInt(Deger("SELECT IRSFISFATREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0 AND IRSFISFATFLAG=1", Ref)))
            Assert.Equal({"Bu İrsaliyenin Faturası Bulunmaktadır ..."}, Pencereler(Sub() f.btnFaturalastir.PerformClick()))
        End Using
    End Sub

    ' I15: a customer card and a stock card made from the note are written; the record info opens.
    <Fact>
    Public Sub I15_CardsFromTheNote()
        Hazirla()
        Dim k = YeniKod("YC")
        Using f As New FrmIrsaliye()
            f.Show() : Pompala()
            ' Starts a new empty note of type 2.
            f.yeni_irsaliye(2)
            Yanitla(Sub(c)
                        ' Find searches child controls by name; indexing (0) throws if no control
                        ' has that name.
                        c.Controls.Find("CARKOD", True)(0).Text = k
                        c.Controls.Find("CARUNVAN", True)(0).Text = "Yeni Müşteri"
                        Pencereler(Sub() Tikla(c, "Kaydet"))
                        c.Close()
                    End Sub)
            f.btnYeniCariKarti.PerformClick() : Pompala()
            Assert.Equal("Yeni Müşteri", Deger("SELECT CARUNVAN FROM CARKART WHERE CARKOD=@p0", k))

            f.btnYeniStokKarti.PerformClick() : Pompala()
            ' This card is found through OpenForms rather than a callback; Last takes the most
            ' recently opened form of that type.
            Dim s = Application.OpenForms.OfType(Of ObredexStokForms.FrmStkKart).Last
            s.Controls.Find("STKKOD", True)(0).Text = k
            s.Controls.Find("STKCINSI", True)(0).Text = "Yeni Ürün"
            Pencereler(Sub() Tikla(s, "Kaydet"))
            s.Close()
            Assert.Equal("Yeni Ürün", Deger("SELECT STKCINSI FROM STKKART WHERE STKKOD=@p0", k))

            f.txtIrsFisCarKod.Text = k
            ' With the new customer code typed into the header, this button opens that card
            ' showing the title saved above.
            f.btnSeciliCariKarti.PerformClick() : Pompala()
            Dim c2 = Application.OpenForms.OfType(Of ObredexCariForms.FrmCariKart).Last
            Assert.Equal("Yeni Müşteri", c2.Controls.Find("CARUNVAN", True)(0).Text)
            c2.Close()
        End Using
        Dim k2 = Kartlar()
        Using f = Kayitli(k2)
            Assert.IsType(Of ObredexForms.FrmKayitBilgi)(Acilan(Sub() f.btnkayitbil.PerformClick()))
            f.btnCariEkstre.PerformClick() : Pompala()
            Dim e = Application.OpenForms.OfType(Of ObredexCariForms.FrmRprCarEkstre).Last
            Assert.Equal("Müşteri " & k2, e.Controls.Find("CARUNVAN", True)(0).Text)
            e.Close()
            ' The product-info button acts on the focused line, so row 0 is focused first.
            f.GridViewIrsaliyeKalem.FocusedRowHandle = 0
            f.btnUrunBilgi.PerformClick() : Pompala()
            Dim u = Application.OpenForms.OfType(Of ObredexStokForms.FrmStkKart).Last
            Assert.Equal("Ürün " & k2, u.Controls.Find("STKCINSI", True)(0).Text)
            u.Close()
        End Using
    End Sub

    ' I16: a note only opened or saved closes without a question; after a header edit closing
    ' asks: Vazgeç keeps the form, OK closes it.
    <Fact>
    Public Sub I16_CloseAsksWhenUnsaved()
        Hazirla()
        ' This saved form is left open outside a Using, because the later steps click its close
        ' button.
        Dim f = Kayitli(Kartlar())
        Using g As New FrmIrsaliye()
            ' Loading happens before Show; a note only loaded must close with no message at all.
            g.eski_irsaliye(CInt(f.txtIrsFisRefNo.Text))
            g.Show() : Pompala()
            Assert.Empty(Pencereler(Sub() g.btnKapat.PerformClick()))
            Assert.False(g.Visible)
        End Using
        ' After a plain save bekle is False, and the form is still open here.
        Assert.False(f.bekle)
        f.txtNot.Text = "Not"
        ' iptal returns True, so whatever question closing asks is answered with cancel and the
        ' form stays visible.
        Dim m = Pencereler(Sub() f.btnKapat.PerformClick(), iptal:=Function(t) True)
        Assert.Single(m)
        Assert.True(f.Visible)
        ' Without iptal the question is not cancelled, and the form closes.
        Pencereler(Sub() f.btnKapat.PerformClick())
        Assert.False(f.Visible)
    End Sub

    ' I17: an e-document model becomes a new note with its customer and lines, ready to save.
    <Fact>
    Public Sub I17_GibToObredexFillsANoteReadyToSave()
        Hazirla()
        Dim k = Kartlar()
        ' The model carries card k's tax number but not its code, and the test expects the form to
        ' show k. The single line is 4 x 2 = 8.
        Dim Model As New ModelIrsaliyeGrup.IRSFIS With {.IRSFISVERHESNO = Deger("SELECT CARVERHESNO FROM CARKART WHERE CARKOD=@p0", k).ToString, .IRSFISIL = "ANKARA",
            .IRSHAREKET = New List(Of ModelIrsaliyeGrup.IRSHAR) From {New ModelIrsaliyeGrup.IRSHAR With {.IRSHARKODTIP = 1, .IRSHARSTKKOD = k, .IRSHARMIKTAR = 4, .IRSHARFIYAT = 2, .IRSHARTUTAR = 8}}}
        Using f As New FrmIrsaliye()
            f.Show() : Pompala()
            f.GibToObredex(2, Model)
            Assert.Equal(k, f.txtIrsFisCarKod.Text)
            Assert.Equal("ANKARA", f.txtSevkIl.Text)
            Assert.Equal(4D, CDec(f.GridViewIrsaliyeKalem.GetRowCellValue(0, "IRSHARMIKTAR")))
            Kaydet(f)
            ' Saving a note filled this way leaves DialogResult OK on the form.
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Assert.Equal(4D, CDec(Deger("SELECT IRSHARMIKTAR FROM IRSHAR WHERE IRSHARSTKKOD=@p0", k)))
            ' The header goods total must equal the model's line amount, 8.
            Assert.Equal(8D, CDec(Deger("SELECT IRSFISMALTOP FROM IRSFIS WHERE IRSFISREFNO=@p0", CInt(f.txtIrsFisRefNo.Text))))
        End Using
    End Sub
End Class
