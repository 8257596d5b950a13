Imports System.Data.SqlClient
Imports ObredexCommon

Public Class FrmIrsaliyestirTests
    ''' <summary>An open order with one line (4 x 25) and one explanation, as db/siparis-ornek.sql puts them in.</summary>
    Friend Shared Function Siparis(CarKod As String, Gc As Integer, Aciklama As String) As Integer
        Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARVERDAIRE, CARVERHESNO, CARMUAFGUN) SELECT @p0, @p1, N'Kadıköy', '999', 15 WHERE NOT EXISTS (SELECT 1 FROM CARKART WHERE CARKOD=@p0)", CarKod, "Unvan " & CarKod)
        Deger("INSERT INTO SIPFIS (SIPFISTIPI, SIPFISGCFLAG, SIPFISTAR, SIPFISCARKOD, SIPFISEVRAKNO1, SIPFISEVRAKNO2, SIPFISACIKLAMA1, SIPFISACIKLAMA2, SIPFISACIKLAMA3, SIPFISHAZTAR, SIPFISONAYTAR, SIPFISKONTTAR, SIPFISGENTOPLAM, SIPFISKARSILAFLAG, SIPFISFATREFNO, SIPFISIRSREFNO)
             VALUES (1, @p0, '2024-03-01', @p1, @p2, 'MS-1', N'Peşin', '1', N'Not', '2024-03-01', '2024-03-01', '2024-03-01', 120, 1, 0, 0)", Gc, CarKod, "E-" & CarKod)
        Dim No = CInt(Deger("SELECT MAX(SIPFISREFNO) FROM SIPFIS"))
        Deger("INSERT INTO SIPHAR (SIPHARREFNO, SIPHARSIRANO, SIPHARTAKIPNO, SIPHARKODTIP, SIPHARSTKKOD, SIPHARSTKCINS, SIPHARSTKBRM, SIPHARMIKTAR, SIPHARFIYAT, SIPHARTUTAR, SIPHARKDVYUZ, SIPHARKDVMATRAH, SIPHARKDVTUTAR)
             VALUES (@p0, 1, '1', 1, @p1, N'Ürün', 'ADET', 4, 25, 100, 20, 100, 20)", No, "U" & No)
        Deger("INSERT INTO ACIKLAMALAR (ACIKMODUL, ACIKKONU, ACIKTIP, ACIKKOD, ACIKREFNO, ACIKITEMNO, ACIKDETAY) VALUES (17, 1, 2, '', @p0, 1, @p1)", No, Aciklama)
        Return No
    End Function

    ''' <summary>Opens the dialog as the start does ("siparis N N").</summary>
    Private Shared Function Ac(ParamArray Nolar() As Integer) As FrmIrsaliyestir
        Return New FrmIrsaliyestir(Nolar.ToList(), New SqlConnection(Islemler.Command.Connection.ConnectionString), FrmIrsaliyestir.IrsModul.Siparis, Islemler.SirketName, 0)
    End Function

    ' R1: opened with two orders of one customer, the header comes from the first order and the
    ' customer card (title, tax office, due date from CARMUAFGUN, identity number).
    <Fact>
    Public Sub R1_OpensWithTheOrdersOfOneCustomerAndFillsTheHeader()
        Hazirla()
        Dim Kod = YeniKod("R-")
        Dim A = Siparis(Kod, 2, "a"), B = Siparis(Kod, 2, "b")
        Using f = Ac(A, B)
            Assert.False(f.IsDisposed)
            Assert.Equal(Kod, f.txtCarKod.Text)
            Assert.Equal("Unvan " & Kod, f.txtCarUnvan.Text)
            Assert.Equal("Kadıköy", f.txtVerDaire.Text)
            Assert.Equal("E-" & Kod, f.txtEvrakNo2.Text)
            Assert.Equal("Peşin", f.txtodemesekli.Text)
            Assert.Equal(Now.AddDays(15).Date, CDate(f.txtVadeTarihi.EditValue).Date)
        End Using
    End Sub

    ' R2: the note type comes from the type picker, a special code from its picker; the delivery
    ' type, document type and sending method lookups are filled.
    <Fact>
    Public Sub R2_HeaderPickersFillTheFields()
        Hazirla()
        Dim Kod = YeniKod("R-")
        Deger("INSERT INTO OZKOD (OZKMODUL, OZKNO, OZKOD, OZKACIKLAMA) VALUES (6, 1, @p0, N'Bölge')", Kod)
        Using f = Ac(Siparis(Kod, 2, "a"))
            f.Show() : Pompala()
            Yanitla(Sub(p)
                        Dim l = CType(p, FrmIrsFisTipList)
                        l.GridView1.FocusedRowHandle = Enumerable.Range(0, l.GridView1.DataRowCount).First(Function(i) CInt(l.GridView1.GetRowCellValue(i, "IRSFTNO")) = 2)
                        DiyalogTus(l.GridControl1, Keys.Enter)
                    End Sub)
            f.txtIrsFisTip.PerformClick(f.txtIrsFisTip.Properties.Buttons(0))
            Assert.Equal("2", f.txtIrsFisTip.Text)
            Yanitla(Sub(p)
                        p.Controls.OfType(Of TextBox)().First().Text = Kod
                        Dim l = p.Controls.OfType(Of DataGridView)().First()
                        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New DataGridViewCellEventArgs(0, 0)})
                    End Sub)
            f.txtOzKod1.PerformClick(f.txtOzKod1.Properties.Buttons(0))
            Assert.Equal(Kod, f.txtOzKod1.Text)
            Assert.NotEqual("", f.txtteslimatsekli.Text)
            f.txtBelgeTipi.EditValue = 1
            f.txtGonderimSekli.EditValue = 1
            Assert.Equal("e-İrsaliye", f.txtBelgeTipi.Text)
            Assert.Equal("Elektronik", f.txtGonderimSekli.Text)
        End Using
    End Sub

    ' R3: Save writes one note with the lines of the qualifying orders, marks those orders with its
    ' number and date, and copies their explanations; an order already delivered stays out; a
    ' refused save before it adds no lines.
    <Fact>
    Public Sub R3_SaveWritesOneNoteMarksTheOrdersAndCopiesExplanations()
        Hazirla()
        Dim Kod = YeniKod("R-")
        Dim A = Siparis(Kod, 2, "aciklama " & Kod), B = Siparis(Kod, 2, "ikinci " & Kod), C = Siparis(Kod, 2, "c")
        Deger("UPDATE SIPFIS SET SIPFISIRSREFNO=99 WHERE SIPFISREFNO=@p0", C)
        Deger("UPDATE SIPFIS SET SIPFISHAZKOD='HZ1' WHERE SIPFISREFNO=@p0", A)
        Using f = Ac(A, B, C)
            f.Show() : Pompala()
            f.txtIrsFisTip.Text = "2"
            f.txtBelgeTipi.EditValue = 0
            f.txtEvrakNo.Text = Kod
            f.txtIrsFisTip.Text = "0"
            Assert.Contains("İrsaliye Fiş Tipi Bulunamadı ...", Pencereler(Sub() f.BarButtonItem1.PerformClick()))
            f.txtIrsFisTip.Text = "2"
            Dim Mesajlar As New List(Of String)
            Yanitla(Sub(m)
                        Onayla(Mesajlar)
                        CType(m.Controls("btnTamam"), Button).PerformClick()
                    End Sub)
            f.BarButtonItem1.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            Dim Ref = CInt(Deger("SELECT IRSFISREFNO FROM IRSFIS WHERE IRSFISEVRAKNO1=@p0 AND IRSFISCARKOD=@p0 AND IRSFISTIPI=2 AND IRSFISGCFLAG=2 AND IRSFISKAYNAK=17", Kod))
            Assert.Contains("İrs.Ref.No:" & Ref, Mesajlar.Single())
            Assert.Equal("HZ1", Deger("SELECT IRSFISHAZKOD FROM IRSFIS WHERE IRSFISREFNO=@p0", Ref).ToString.Trim)
            Assert.Equal(2, CInt(Deger("SELECT COUNT(*) FROM IRSHAR WHERE IRSHARREFNO=@p0 AND IRSHARMIKTAR=4 AND IRSHARTUTAR=100", Ref)))
            Assert.Equal(2, CInt(Deger("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISREFNO IN (@p0, @p1) AND SIPFISIRSREFNO=@p2 AND SIPFISIRSFLAG=1 AND SIPFISIRSTAR=@p3", A, B, Ref, Now.ToString("yyyyMMdd"))))
            Assert.Equal(99, CInt(Deger("SELECT SIPFISIRSREFNO FROM SIPFIS WHERE SIPFISREFNO=@p0", C)))
            Assert.Equal(2, CInt(Deger("SELECT COUNT(*) FROM ACIKLAMALAR WHERE ACIKMODUL=6 AND ACIKREFNO=@p0 AND ACIKDETAY IN (@p1, @p2)", Ref, "aciklama " & Kod, "ikinci " & Kod)))
        End Using
    End Sub

    ' Orders of two customers, or of both directions, are refused with a message (the start then
    ' does not show the dialog); with no open order left the message comes and the form is gone.
    <Fact>
    Public Sub Rule_MixedOrNoQualifyingOrdersAreRefused()
        Hazirla()
        Dim Kod = YeniKod("R-"), Mesajlar As New List(Of String)
        Onayla(Mesajlar)
        Using f = Ac(Siparis(Kod, 2, "a"), Siparis(YeniKod("R-"), 2, "b"))
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
        Onayla(Mesajlar)
        Using f = Ac(Siparis(Kod, 2, "a"), Siparis(Kod, 1, "b"))
            Assert.Equal(DialogResult.Cancel, f.DialogResult)
        End Using
        Dim Teslim = Siparis(Kod, 2, "a")
        Deger("UPDATE SIPFIS SET SIPFISIRSREFNO=5 WHERE SIPFISREFNO=@p0", Teslim)
        Onayla(Mesajlar)
        Assert.True(Ac(Teslim).IsDisposed)
        Assert.Equal({"Carileri Farklı Fiş Seçimi Yapılmış ...", "Alış / Satış Fişleri Toplu İrsaliyeştirme Yapılamaz ...", "İrsaliyeleşecek Kayıt Bulunamadı ..."}, Mesajlar)
    End Sub

    ''' <summary>Closes the form; says whether it asked first (the question is answered with Cancel).</summary>
    Private Shared Function KapatirkenSorar(f As Form) As Boolean
        Dim Soru = False
        Using t As New Timer With {.Interval = 150}
            AddHandler t.Tick, Sub()
                                   For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name = "ObredexMesaj").ToList()
                                       Soru = True : m.Close()
                                   Next
                               End Sub
            t.Start() : f.Close() : Pompala()
        End Using
        Return Soru
    End Function

    ' Closing asks only after the user changed a field; a Cancel answer keeps the form open.
    <Fact>
    Public Sub Rule_CloseAsksOnlyAfterChanges()
        Hazirla()
        Dim No = Siparis(YeniKod("R-"), 2, "a")
        Dim f = Ac(No)
        f.Show() : Pompala()
        Assert.False(KapatirkenSorar(f))
        Assert.False(f.Visible)
        Using g = Ac(No)
            g.Show() : Pompala()
            g.txtEvrakNo.Text = "X"
            Assert.True(KapatirkenSorar(g))
            Assert.True(g.Visible)
        End Using
    End Sub
End Class
