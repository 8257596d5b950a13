' Tests the note list form FrmListIrsaliye: the opening list, the Listele filters, opening a note
' or returning it in dialog mode, creating a new note, refresh and export, the line popup,
' invoicing notes one by one or in bulk, and how rights and restrictions shape the list. Each test
' starts with Hazirla and makes its notes with Irsaliye for fresh codes from Kartlar. Its
' assertions then check only those notes, or rows they can tell apart, even when other rows are in
' the database. Liste opens the form and Listele runs a filtered search. Satir finds a note's row
' by RefNo, and FatRef reads back the invoice a note got. Tests that change MASTERDB rows restore
' them in a Finally block so that later tests see the default rights.
Imports ObredexCommon

Public Class FrmListIrsaliyeTests
    ''' <summary>The invoice type picker gets type 2; the invoice form is saved and closed.</summary>
    Private Shared Sub FaturaKaydet(w As Form)
        ' FaturaKaydet is the handler passed to Pencereler for every window that opens during
        ' invoicing. The invoice type picker is answered with type 2. Each invoice form is saved
        ' and then closed, so the invoicing run can go on to the next note. Any other window, such
        ' as a message, falls through both branches untouched.
        If TypeOf w Is ObredexFaturaForms.FrmFatFisTipList Then
            Sec(w, "2")
        ElseIf TypeOf w Is ObredexFaturaForms.FrmFatura Then
            ' Find with True searches nested containers too, and (0) throws if the form has no
            ' btnKaydet, so a changed invoice form fails loudly instead of silently skipping the
            ' save.
            CType(w.Controls.Find("btnKaydet", True)(0), Button).PerformClick()
            w.Close()
        End If
    End Sub

    ''' <summary>A note of the type for the customer with one line of its item, saved through FrmIrsaliye; its RefNo.</summary>
    Friend Shared Function Irsaliye(kod As String, Optional tip As Integer = 2, Optional ozkod As String = "") As Integer
        ' The Return inside Using still disposes the form, but only after the RefNo has been read
        ' from it.
        Using f = IrsaliyeFormu(kod, tip, 2D)
            f.txtIrsFisOzKod1.Text = ozkod
            ' The save runs inside Pencereler so that any window it opens is dealt with; the texts
            ' Pencereler returns are not needed here.
            Pencereler(Sub() f.btnKaydet.PerformClick())
            ' The RefNo box is filled by the save; CInt on an empty box throws, which surfaces a
            ' failed save at this point.
            Return CInt(f.txtIrsFisRefNo.Text)
        End Using
    End Function

    ''' <summary>The list as the start opens it, shown.</summary>
    Private Shared Function Liste(Optional gc As FrmListIrsaliye.Gc = FrmListIrsaliye.Gc.Tumu, Optional tip As FrmListIrsaliye.IrsFatura = FrmListIrsaliye.IrsFatura.Normal) As FrmListIrsaliye
        ' False gives the ordinary list; L3 passes True to get the dialog mode that hands rows
        ' back through IResult.
        Dim f As New FrmListIrsaliye(False, gc, tip)
        ' Pompala after Show lets the form's load-time listing finish before callers read the
        ' grids.
        f.Show() : Pompala()
        Return f
    End Function

    ''' <summary>Shows the filter panel, sets the dates around today and the customer, and clicks Listele.</summary>
    Private Shared Function Listele(f As FrmListIrsaliye, Optional carkod As String = "") As List(Of String)
        ' The filter panel is made visible before its fields are set and Listele is clicked.
        f.DockPanel1.Visibility = DevExpress.XtraBars.Docking.DockVisibility.Visible
        ' A window from yesterday to tomorrow always contains the notes the test has just saved
        ' today, whatever the time of day.
        f.txttarih1.EditValue = Today.AddDays(-1)
        f.txttarih2.EditValue = Today.AddDays(1)
        ' With the empty default no customer is set; L7 relies on this to list notes of two
        ' customers together.
        f.txtcarkod1.Text = carkod
        ' The texts Pencereler collected during the click are returned, so a test can look for a
        ' refusal such as the missing note type message.
        Return Pencereler(Sub() f.SimpleButton1.PerformClick())
    End Function

    ''' <summary>Row handle of the note in the upper grid, -1 when it is not listed.</summary>
    Private Shared Function Satir(f As FrmListIrsaliye, ref As Integer) As Integer
        Dim g = f.GridViewIrsaliyeListesi
        ' A linear scan over data rows gives the first row whose IRSFISREFNO matches; for example,
        ' a RefNo listed in the third row gives 2.
        For i = 0 To g.DataRowCount - 1
            If CInt(g.GetRowCellValue(i, "IRSFISREFNO")) = ref Then Return i
        Next
        Return -1
    End Function

    Private Shared Function FatRef(ref As Integer) As Integer
        ' Tests treat 0 here as not yet invoiced, and equal non-zero values on two notes as one
        ' shared invoice.
        Return CInt(Deger("SELECT IRSFISFATREFNO FROM IRSFIS WHERE IRSFISREFNO=@p0", ref))
    End Function

    ' L1: the opening list shows the notes of its direction; the focused note's lines fill the
    ' lower grid and the customer / invoice buttons follow the row.
    <Fact>
    Public Sub L1_OpeningListShowsNotesOfDirectionAndFocusedLines()
        Hazirla()
        Dim k = Kartlar()
        ' Both notes belong to the same customer, so only the direction filter can separate them
        ' in the list.
        Dim Satis = Irsaliye(k, 2)
        Dim Alis = Irsaliye(k, 1)
        Using f = Liste(FrmListIrsaliye.Gc.Satis)
            Assert.True(Satir(f, Satis) >= 0)
            Assert.Equal(-1, Satir(f, Alis))
            ' Every listed row is checked, not just the test's own notes, because the database may
            ' hold notes from other tests.
            For i = 0 To f.GridViewIrsaliyeListesi.DataRowCount - 1
                Assert.Equal(2, CInt(f.GridViewIrsaliyeListesi.GetRowCellValue(i, "IRSFISGCFLAG")))
            Next
            f.GridViewIrsaliyeListesi.FocusedRowHandle = Satir(f, Satis)
            ' Pompala lets the focus change reload the lower grid before its rows are counted.
            Pompala()
            Assert.Equal(1, f.GridViewIrsaliyeKalemListesi.DataRowCount)
            ' The saved line's stock code equals the customer code k, which is what Irsaliye's
            ' single line carries.
            Assert.Equal(k, f.GridViewIrsaliyeKalemListesi.GetRowCellValue(0, "IRSHARSTKKOD").ToString.Trim)
            Assert.True(f.BTNCARKART.Enabled)
            ' The note has no invoice yet, so the invoice button stays disabled until L6 invoices
            ' it.
            Assert.False(f.BTNFATURA.Enabled)
            Assert.IsType(Of DataGridViewCheckBoxColumn)(Izgara(f.GridControl1).Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "İptal Mi?"))
        End Using
    End Sub

    ' The module restriction (KISIT) of the user narrows the opening list and the bulk invoicing list.
    <Fact>
    Public Sub OpeningListFollowsTheUsersModuleRestriction()
        Hazirla()
        Dim k = Kartlar()
        Dim Satis = Irsaliye(k, 2), Alis = Irsaliye(k, 1)
        ' The restriction for ADMIN on module 6 allows only IRSFISTIPI 1, so the type 2 note must
        ' disappear from both the normal list and the bulk invoicing list.
        Deger("INSERT INTO MASTERDB..KISIT (KISITKOD, KISITMODUL, KISITTIP, KISITSIRA, KISITSART) VALUES ('ADMIN', 6, 1, 1, 'IRSFISTIPI IN (1)')")
        ' The Finally block removes the row even when an assertion fails, because MASTERDB is
        ' shared with every later test.
        Try
            Using f = Liste()
                Assert.Equal(-1, Satir(f, Satis))
                Assert.True(Satir(f, Alis) >= 0)
            End Using
            Using f = Liste(FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.TopluFatura)
                f.lkIrsTip.EditValue = 2
                Listele(f, k)
                Assert.Equal(-1, Satir(f, Satis))
            End Using
        Finally
            Deger("DELETE FROM MASTERDB..KISIT WHERE KISITKOD='ADMIN' AND KISITMODUL=6")
        End Try
    End Sub

    ' L2: Listele filters by date range, customer (picked with FrmListCarKart), document number
    ' range, special code and note type; the rows keep the type's name and the flag columns.
    <Fact>
    Public Sub L2_ListeleFiltersByCustomerNumbersSpecialCodeAndType()
        Hazirla()
        Dim k = Kartlar()
        Dim A = Irsaliye(k, 2, "OZA")
        Dim B = Irsaliye(k, 2, "OZB")
        ' Baska has the same special code as A but another customer, so the OZA filter combined
        ' with customer k must leave A alone.
        Dim Baska = Irsaliye(Kartlar(), 2, "OZA")
        Using f = Liste()
            Listele(f)
            ' Button 0 opens the customer picker; Sec answers it with k, and the title box is
            ' filled from that customer's card.
            Pencereler(Sub() f.txtcarkod1.PerformClick(f.txtcarkod1.Properties.Buttons(0)), Sub(w) Sec(w, k))
            Assert.Equal(k, f.txtcarkod1.Text)
            Assert.Equal("Müşteri " & k, f.txtunvan1.Text)
            f.SimpleButton1.PerformClick() : Pompala()
            ' Two rows means A and B only; Baska is left out by the customer filter.
            Assert.Equal(2, f.GridViewIrsaliyeListesi.DataRowCount)
            f.txtozkod1.Text = "OZA"
            f.SimpleButton1.PerformClick() : Pompala()
            Assert.Equal(1, f.GridViewIrsaliyeListesi.DataRowCount)
            Assert.Equal(A, CInt(f.GridViewIrsaliyeListesi.GetRowCellValue(0, "IRSFISREFNO")))
            Assert.Equal(Deger("SELECT IRSFTACIKLAMA FROM IRSFISTIP WHERE IRSFTNO=2"), f.GridViewIrsaliyeListesi.GetRowCellValue(0, "IRSFTACIKLAMA"))
            ' A note that has not been cancelled carries False in the flag column, not Nothing.
            Assert.Equal(False, f.GridViewIrsaliyeListesi.GetRowCellValue(0, "IRSFISIPTALFLAG2"))
            f.txtozkod1.Text = ""
            Dim No = Deger("SELECT IRSFISEVRAKNO1 FROM IRSFIS WHERE IRSFISREFNO=@p0", B).ToString
            ' Setting the same number at both ends of the range narrows it to that single
            ' document.
            f.txtirsaliyeno1.Text = No : f.txtirsaliyeno2.Text = No
            f.SimpleButton1.PerformClick() : Pompala()
            Assert.Equal(1, f.GridViewIrsaliyeListesi.DataRowCount)
            Assert.Equal(B, CInt(f.GridViewIrsaliyeListesi.GetRowCellValue(0, "IRSFISREFNO")))
            f.txtirsaliyeno1.Text = "" : f.txtirsaliyeno2.Text = ""
            f.lkIrsTip.EditValue = 1
            f.SimpleButton1.PerformClick() : Pompala()
            ' All of the customer's notes are type 2, so filtering on type 1 leaves nothing.
            Assert.Equal(0, f.GridViewIrsaliyeListesi.DataRowCount)
            f.lkIrsTip.EditValue = 2
            ' Moving the range to tomorrow and later excludes the notes saved today.
            f.txttarih1.EditValue = Today.AddDays(1) : f.txttarih2.EditValue = Today.AddDays(2)
            f.SimpleButton1.PerformClick() : Pompala()
            Assert.Equal(0, f.GridViewIrsaliyeListesi.DataRowCount)
        End Using
    End Sub

    ' L3: Enter on a row opens the note in FrmIrsaliye; in dialog mode Enter hands the row to
    ' IResult and closes the list with OK.
    <Fact>
    Public Sub L3_EnterOpensTheNoteAndDialogModeReturnsIt()
        Hazirla()
        Dim k = Kartlar()
        Dim Ref = Irsaliye(k)
        Dim Acilan As String = Nothing
        Using f = Liste()
            f.GridViewIrsaliyeListesi.FocusedRowHandle = Satir(f, Ref)
            ' The handler records the RefNo of the FrmIrsaliye that Enter opened, then closes it
            ' so that Pencereler can return.
            Pencereler(Sub() Tus(f.GridControl1, Keys.Enter), Sub(w)
                                                                 Acilan = CType(w, FrmIrsaliye).txtIrsFisRefNo.Text
                                                                 w.Close()
                                                             End Sub)
        End Using
        Assert.Equal(Ref.ToString, Acilan)

        Using d As New FrmListIrsaliye(True, FrmListIrsaliye.Gc.Tumu)
            ' ShowDialog blocks, so the row is focused and Enter is pressed from the handler while
            ' the dialog is open; Enter closes it with OK.
            Pencereler(Sub() d.ShowDialog(), Sub(w)
                                                 d.GridViewIrsaliyeListesi.FocusedRowHandle = Satir(d, Ref)
                                                 Tus(d.GridControl1, Keys.Enter)
                                             End Sub)
            Assert.Equal(DialogResult.OK, d.DialogResult)
            Assert.False(d.Bar1.Visible)
            ' Single also asserts that IResult holds exactly one note, the focused one.
            Assert.Equal(Ref, d.IResult.Single.RefNo)
            Assert.Equal(k, d.IResult.Single.CarKod)
        End Using
    End Sub

    ' L4: Yeni İrsaliye asks for the type, then opens FrmIrsaliye with a new note of that type.
    <Fact>
    Public Sub L4_NewNoteAsksTypeThenOpensEmptyNoteOfIt()
        Hazirla()
        Dim Tip As String = Nothing, Ref As String = Nothing, Acilan As List(Of String) = Nothing
        Using f = Liste()
            ' The handler sees two windows in turn: first the type picker, answered with type 1,
            ' then the FrmIrsaliye opened for that type.
            Acilan = Pencereler(Sub() f.btnYeni.PerformClick(), Sub(w)
                                                           If TypeOf w Is FrmIrsFisTipList Then
                                                               Dim t = CType(w, FrmIrsFisTipList)
                                                               t.GridView1.FocusedRowHandle = Enumerable.Range(0, t.GridView1.DataRowCount).First(Function(i) CInt(t.GridView1.GetRowCellValue(i, "IRSFTNO")) = 1)
                                                               DiyalogTus(t.GridControl1, Keys.Enter)
                                                           ElseIf TypeOf w Is FrmIrsaliye Then
                                                               Tip = CType(w, FrmIrsaliye).txtIrsFisTipi.Text
                                                               Ref = CType(w, FrmIrsaliye).txtIrsFisRefNo.Text.Trim
                                                               w.Close()
                                                           End If
                                                       End Sub)
        End Using
        ' The collected window texts serve as the failure message, which shows what opened if the
        ' type is wrong.
        Assert.True(Tip = "1", String.Join(vbLf, Acilan))
        ' The new note has not been saved, so its RefNo is either empty or 0.
        Assert.True(Ref = "" OrElse Ref = "0")
    End Sub

    ' L5: refresh, export of both lists, the line popup's stock card and stock detail, close.
    <Fact>
    Public Sub L5_RefreshExportPopupItemsAndClose()
        Hazirla()
        Dim k = Kartlar()
        Using f = Liste()
            Dim Ref = Irsaliye(k)
            ' The note was saved after the list opened, so it only appears after Yenile.
            Assert.Equal(-1, Satir(f, Ref))
            f.btnYenile.PerformClick() : Pompala()
            f.GridViewIrsaliyeListesi.FocusedRowHandle = Satir(f, Ref)
            Pompala()
            ' Naming the temp file after the fresh code keeps exports from different tests and
            ' runs apart.
            Dim Dosya = IO.Path.Combine(IO.Path.GetTempPath(), "liste-" & k & ".csv")
            Dim Aktar As Action(Of Form) = Sub(w)
                                               CType(w, ObredexForms.FrmExport).txtDosya.Text = Dosya
                                               CType(w, ObredexForms.FrmExport).btnAktar.PerformClick()
                                           End Sub
            Pencereler(Sub() f.btnFisListesiDisaVer.PerformClick(), Aktar)
            Dim Satirlar = IO.File.ReadAllLines(Dosya)
            ' The export holds one line per data row plus one header line.
            Assert.Equal(f.GridViewIrsaliyeListesi.DataRowCount + 1, Satirlar.Length)
            Assert.Contains(Satirlar, Function(s) s.Contains(k))
            Pencereler(Sub() f.btnKalemListesiDisaVer.PerformClick(), Aktar)
            Satirlar = IO.File.ReadAllLines(Dosya)
            Assert.Equal(2, Satirlar.Length)
            Assert.Contains("Ürün " & k, Satirlar(1))
            ' A right-click on a line's cell shows the line popup; its stock card item opens the card.
            Dim Kalemler = Izgara(f.GridControl2)
            Dim Hucre = Kalemler.GetCellDisplayRectangle(0, 0, False)
            ' Calling the protected OnMouseUp through reflection, with the right button two pixels
            ' inside cell (0,0), acts as a right-click on the first line.
            GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Kalemler, {New MouseEventArgs(MouseButtons.Right, 1, Hucre.X + 2, Hucre.Y + 2, 0)})
            ' The private Shown field of BarButtonItem6 lists the ToolStripItems it was shown as;
            ' a visible owner of the last one means the popup is open.
            Dim Menude = CType(GetType(DevExpress.XtraBars.BarItem).GetField("Shown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.BarButtonItem6), List(Of ToolStripItem))
            Assert.True(Menude.Count > 0 AndAlso Menude.Last.Owner.Visible)
            Dim Basliklar = Pencereler(Sub()
                                           Menude.Last.PerformClick()
                                           f.BarButtonItem7.PerformClick()
                                       End Sub)
            ' Both window titles end with k because the line's stock code is the customer code.
            Assert.Equal({"Ürün Kartı - " & k, "Ürün Detayı - " & k}, Basliklar)
            f.btnKapat.PerformClick() : Pompala()
            Assert.False(f.Visible)
        End Using
    End Sub

    ' L6: in "one by one" mode Listele lists the uninvoiced notes of a type, and Faturalandır
    ' makes one invoice per selected note; the invoiced notes leave the list and the normal list's
    ' invoice button opens the invoice.
    <Fact>
    Public Sub L6_InvoiceOneByOneMakesAnInvoicePerNote()
        Hazirla()
        Dim k = Kartlar()
        Dim A = Irsaliye(k), B = Irsaliye(k)
        Using f = Liste(FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.Fatura)
            ' Invoicing mode shows Faturalandır and hides Yeni İrsaliye.
            Assert.True(f.BtnFaturalandir.IsVisible)
            Assert.False(f.btnYeni.IsVisible)
            f.lkIrsTip.EditValue = 2
            Listele(f, k)
            Assert.Equal(2, f.GridViewIrsaliyeListesi.DataRowCount)
            f.GridViewIrsaliyeListesi.SelectRow(0)
            f.GridViewIrsaliyeListesi.SelectRow(1)
            ' FaturaKaydet answers the type picker and saves each invoice form that opens.
            Dim Acilan = Pencereler(Sub() f.BtnFaturalandir.PerformClick(), AddressOf FaturaKaydet)
            Assert.Equal(2, Acilan.Where(Function(t) t.StartsWith("Fatura (")).Count)
            Assert.NotEqual(0, FatRef(A))
            Assert.NotEqual(0, FatRef(B))
            ' Different invoice refs prove there was one invoice per note, not one shared invoice.
            Assert.NotEqual(FatRef(A), FatRef(B))
            f.SimpleButton1.PerformClick() : Pompala()
            ' After invoicing, Listele no longer returns A or B, so the one-by-one list holds only
            ' uninvoiced notes.
            Assert.Equal(0, f.GridViewIrsaliyeListesi.DataRowCount)
        End Using
        Using f = Liste()
            f.GridViewIrsaliyeListesi.FocusedRowHandle = Satir(f, A)
            Pompala()
            ' The note now has an invoice, so the normal list enables the invoice button, which
            ' opens that invoice.
            Assert.True(f.BTNFATURA.Enabled)
            Dim Acilan = Pencereler(Sub() f.BTNFATURA.PerformClick())
            Assert.Contains("(Ref " & FatRef(A) & ")", Acilan.Single)
        End Using
    End Sub

    ' L7: in bulk mode the selected notes of one customer make one invoice; notes of different
    ' customers give the message and no invoice opens.
    <Fact>
    Public Sub L7_BulkInvoiceOneCustomerOnly()
        Hazirla()
        Dim k = Kartlar(), k2 = Kartlar()
        Dim A = Irsaliye(k), B = Irsaliye(k), C = Irsaliye(k2)
        Using f = Liste(FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.TopluFatura)
            Assert.True(f.BtnTopluFaturalandir.IsVisible)
            f.lkIrsTip.EditValue = 2
            Listele(f)
            Dim g = f.GridViewIrsaliyeListesi
            ' A and C belong to different customers, which bulk invoicing must refuse.
            g.SelectRow(Satir(f, A)) : g.SelectRow(Satir(f, C))
            Dim Acilan = Pencereler(Sub() f.BtnTopluFaturalandir.PerformClick(), AddressOf FaturaKaydet)
            Assert.Contains(Acilan, Function(t) t.Contains(" Unvanlı Cari Toplu Faturada Olamaz"))
            Assert.DoesNotContain(Acilan, Function(t) t.StartsWith("Fatura ("))
            Assert.Equal(0, FatRef(A))
            ' The selection is cleared first; otherwise C would stay selected next to A and B.
            g.ClearSelection()
            g.SelectRow(Satir(f, A)) : g.SelectRow(Satir(f, B))
            Acilan = Pencereler(Sub() f.BtnTopluFaturalandir.PerformClick(), AddressOf FaturaKaydet)
            Assert.Single(Acilan.Where(Function(t) t.StartsWith("Fatura (")))
            Assert.NotEqual(0, FatRef(A))
            ' In bulk mode both notes point to the same invoice.
            Assert.Equal(FatRef(A), FatRef(B))
            Assert.Equal(0, FatRef(C))
        End Using
    End Sub

    ' Invoicing modes: Listele without a note type and a cancelled invoice type picker give the
    ' code's messages and nothing is invoiced.
    <Fact>
    Public Sub InvoicingModesRefuseWithoutTypes()
        Hazirla()
        Dim k = Kartlar()
        Dim A = Irsaliye(k)
        Using f = Liste(FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.Fatura)
            ' The first Listele has no note type set, which gives the type message before any
            ' search.
            Assert.Contains("Lütfen İrsaliye Tipi Seçiniz...", Listele(f, k))
            f.lkIrsTip.EditValue = 2
            Listele(f, k)
            f.GridViewIrsaliyeListesi.SelectRow(0)
            ' No handler is passed, so the invoice type picker gets no choice and the code answers
            ' with its message.
            Dim Acilan = Pencereler(Sub() f.BtnFaturalandir.PerformClick())
            Assert.Contains("Lütfen Fiş Tipi Seçiniz ...", Acilan)
            Assert.DoesNotContain(Acilan, Function(t) t.StartsWith("Fatura ("))
            Assert.Equal(0, FatRef(A))
        End Using
    End Sub

    ' L8: listing right, price columns follow the price right, special code captions from the
    ' titles, salesperson lookup from the session.
    <Fact>
    Public Sub L8_RightsTitlesAndSalespersons()
        Hazirla()
        Using f = Liste()
            Assert.True(f.colIRSFISGENTOPLAM.Visible)
            Assert.Equal("Fiş Ö.K.1", f.colIRSFISOZKOD1.Caption)
            Assert.Equal("Fiş Ö.K.3", f.colIRSFISOZKOD3.Caption)
            ' Assert.Same checks for the session's own table object, not a copy with equal rows.
            Assert.Same(Islemler.DtPlasiyerler, f.secPlasiyer.DataSource)
            Assert.Equal("SATPLSKOD", f.secPlasiyer.ValueMember)
        End Using
        ' A saved note makes the empty grid below a result of the denied right, not of an empty
        ' table.
        Irsaliye(Kartlar())
        ' Rights 1 and 12 of module 6 are switched off for ADMIN.
        Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=0 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6 AND YETKINO IN (1,12)")
        Try
            Dim f As FrmListIrsaliye = Nothing
            ' f is set inside the action, and the handler pumps messages so the rights message can
            ' be collected.
            Dim Mesaj = Pencereler(Sub() f = Liste(), Sub(w) Pompala())
            Assert.Contains("Bu İşlem İçin Yetkiniz Bulunmamaktadır ...", Mesaj)
            Assert.Equal(0, f.GridViewIrsaliyeListesi.DataRowCount)
            Assert.False(f.colIRSFISGENTOPLAM.Visible)
            Assert.False(f.colIRSHARTUTAR.Visible)
            ' The quantity column stays visible while both money columns are hidden.
            Assert.True(f.colIRSHARMIKTAR.Visible)
            f.Close()
        Finally
            ' The restore sets every module 6 right of ADMIN back to 1, not only rights 1 and 12.
            Deger("UPDATE MASTERDB..YETKI SET YETKIIZIN=1 WHERE YETKIKOD='ADMIN' AND YETKIMODUL=6")
        End Try
    End Sub
End Class
