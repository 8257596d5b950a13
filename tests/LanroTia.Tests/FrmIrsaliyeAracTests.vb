Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Public Class FrmIrsaliyeAracTests
    ''' <summary>
    ''' Grid cell editors have no control to click, so the first button's click is raised on the
    ''' repository item, as a press in the cell would do.
    ''' </summary>
    Private Shared Sub Tikla(r As RepositoryItemButtonEdit)
        r.RaiseButtonClick(New ButtonPressedEventArgs(r.Buttons(0)))
    End Sub

    ' I6: withholding: the flag opens the code, the picker fills it, clearing the flag empties it;
    ' the totals boxes show their mask's format.
    <Fact>
    Public Sub I6_WithholdingAndTotalsFormat()
        Hazirla()
        Using f = IrsaliyeFormu(Kartlar(), miktar:=1026D)
            ' The text is compared rather than the value, so this checks the mask's comma
            ' thousands grouping and its two decimals.
            Assert.Equal("10,260.00", f.txtIrsFisMalTop.Text)
            f.txtIrsFisTevfikatFlag.Checked = True : Pompala()
            Assert.True(f.txtIrsFisTevNo.Enabled)
            Sec(f.txtIrsFisTevNo, "603")
            Assert.Equal("603", f.txtIrsFisTevNo.Text)
            f.txtIrsFisTevfikatFlag.Checked = False : Pompala()
            ' Clearing the flag must also empty the code.
            Assert.Equal("", f.txtIrsFisTevNo.Text)
        End Using
    End Sub

    ' I6: header currency code, kind and a rate from the history fill the header fields.
    <Fact>
    Public Sub I6_HeaderCurrencyPickers()
        Hazirla()
        ' The date is random within about 3000 days from 1990, so that each run's rate row is
        ' unlikely to share a day with another run's row.
        Dim Tarih = New Date(1990, 1, 1).AddDays(New Random().Next(3000))
        Deger("INSERT INTO DOVKUR (DOVKURTAR, DOVKURKOD, DOVKURALIS, DOVKURSATIS) VALUES (@p0, 'EURO', 33.25, 33.5)", Tarih)
        Using f = IrsaliyeFormu(Kartlar())
            Sec(f.txtIrsFisDovKod, "USD")
            Assert.Equal("USD", f.txtIrsFisDovKod.Text.Trim)
            Sec(f.txtIrsFisDovTur, "2")
            Assert.Equal("2", f.txtIrsFisDovTur.Text.Trim)
            ' Picking the history row by its date overwrites the choices made above: the code
            ' becomes EURO, the rate becomes the buying column's 33.25 and the kind goes back to
            ' 1.
            Sec(f.txtIrsFisDovKur, Tarih.ToString)
            Assert.Equal("EURO", f.txtIrsFisDovKod.Text.Trim)
            Assert.Equal(33.25D, CDec(f.txtIrsFisDovKur.EditValue))
            Assert.Equal("1", f.txtIrsFisDovTur.Text.Trim)
        End Using
    End Sub

    ' I7: the line's currency code / kind, price type and similar-item pickers write the focused line.
    <Fact>
    Public Sub I7_CurrencyPriceAndDetailPickers()
        Hazirla()
        Dim k = Kartlar(), b = YeniKod("BZ")
        ' The type-2 price of 12.5 gives the price-type list a row to offer for this card.
        Deger("INSERT INTO STKFIYAT (STKFIYSTKKOD, STKFIYNO, STKFIYTUTAR, STKFIYDOVKOD) VALUES (@p0, 2, 12.5, 'TL')", k)
        ' The detail row of type 2 links b to the card, so the similar-item list opened for the
        ' card can offer b.
        Deger("INSERT INTO STKDETAY (STKDETTIP, STKDETBKOD, STKDETSKOD) VALUES (2, @p0, @p1)", b, k)
        Using f = IrsaliyeFormu(k)
            Dim g = f.GridViewIrsaliyeKalem
            g.FocusedRowHandle = 0
            Secerek(Sub() Tikla(f.dovizkod), "USD")
            Assert.Equal("USD", g.GetRowCellValue(0, "IRSHARDOVKOD").ToString.Trim)
            Secerek(Sub() Tikla(f.doviztur), "2")
            Assert.Equal("2", g.GetRowCellValue(0, "IRSHARDOVTUR").ToString.Trim)
            ' Secerek returns the name of the window it answered, so this also checks which list
            ' opened.
            Assert.Equal("FrmListStkFiyat", Secerek(Sub() Tikla(f.secfiyat), "2"))
            Assert.Equal("2", g.GetRowCellValue(0, "IRSHARFIYTIP").ToString.Trim)
            g.FocusedColumn = g.Columns("IRSHARBENZERKOD")
            Assert.Equal("FrmListStkDet", Secerek(Sub() Tikla(f.benzer), b))
            Assert.Equal(b, g.GetRowCellValue(0, "IRSHARBENZERKOD").ToString.Trim)
        End Using
    End Sub

    ' I8: copy the line and paste it on another row; import a file; export the lines to a file.
    <Fact>
    Public Sub I8_CopyPasteImportExport()
        Hazirla()
        Dim k = Kartlar(), k2 = Kartlar()
        Using f = IrsaliyeFormu(k, miktar:=4D)
            Dim g = f.GridViewIrsaliyeKalem
            g.FocusedRowHandle = 0
            ' Row 0 holds card k with quantity 4, and row 2 is still empty, so the paste fills
            ' that row.
            f.btnKopyala.PerformClick() : Pompala()
            g.FocusedRowHandle = 2
            f.btnYapistir.PerformClick() : Pompala()
            Assert.Equal(k, g.GetRowCellValue(2, "IRSHARSTKKOD").ToString.Trim)
            Assert.Equal(4D, CDec(g.GetRowCellValue(2, "IRSHARMIKTAR")))
            ' A line without a quantity is pasted with 0.
            g.SetRowCellValue(3, "IRSHARSTKKOD", k)
            g.SetRowCellValue(3, "IRSHARMIKTAR", DBNull.Value)
            g.FocusedRowHandle = 3
            f.btnKopyala.PerformClick() : Pompala()
            g.FocusedRowHandle = 5
            ' An empty result means the paste of a line with a null quantity opened no message
            ' box.
            Assert.Empty(Pencereler(Sub() f.btnYapistir.PerformClick()))
            Assert.Equal(k, g.GetRowCellValue(5, "IRSHARSTKKOD").ToString.Trim)
            ' Pasted onto a filled line, the copy goes to the end and the line stays.
            g.FocusedRowHandle = 0
            f.btnYapistir.PerformClick() : Pompala()
            ' Row 0 keeps its quantity of 4, and the copy is found on the last data row.
            Assert.Equal(4D, CDec(g.GetRowCellValue(0, "IRSHARMIKTAR")))
            Assert.Equal(k, g.GetRowCellValue(g.DataRowCount - 1, "IRSHARSTKKOD").ToString.Trim)

            Dim Dosya = Path.Combine(Path.GetTempPath(), YeniKod("ia") & ".csv")
            ' The file is separated by semicolons and has a header row, with one line giving card
            ' k2 and quantity 7.
            File.WriteAllText(Dosya, "STKKOD;MIKTAR" & vbCrLf & k2 & ";7" & vbCrLf)
            f.btnDisardanAl.PerformClick() : Pompala()
            Dim Al = Application.OpenForms.OfType(Of ObredexForms.FrmImports)().Single()
            Al.txtDosya.Text = Dosya
            Pencereler(Sub() Al.btnAktar.PerformClick())
            ' Rows 0, 2 and 5 already hold codes, so the imported line lands on row 1, and its
            ' name is filled in from the card.
            Assert.Equal(k2, g.GetRowCellValue(1, "IRSHARSTKKOD").ToString.Trim)
            Assert.Equal("Ürün " & k2, g.GetRowCellValue(1, "IRSHARSTKCINS").ToString.Trim)

            ' The export dialog is answered by pointing it at the same file, so the reads below
            ' see the exported column header and code.
            Pencereler(Sub() f.btnDisaVer.PerformClick(), Sub(w)
                                                            CType(w, ObredexForms.FrmExport).txtDosya.Text = Dosya
                                                            CType(w, ObredexForms.FrmExport).btnAktar.PerformClick()
                                                        End Sub)
            Dim Metin = File.ReadAllText(Dosya)
            Assert.Contains("Ürün Kodu", Metin)
            Assert.Contains(k2, Metin)
        End Using
    End Sub
End Class
