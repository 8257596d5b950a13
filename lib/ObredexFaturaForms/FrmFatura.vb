Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports ObredexCommon

''' <summary>
''' The invoice: filled from delivery notes (IrsaliyeToFatura) and saved with Kaydet, or a saved
''' invoice shown by EskiFatura.
''' </summary>
Public Class FrmFatura
    Inherits Form
    ''' <summary>
    ''' Friend so that FrmFaturalastirma can put the caller's connection here; it has to be set
    ''' before IrsaliyeToFatura, which hands it to FaturaKayit.
    ''' </summary>
    Friend Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Replaced the same way as Baglan, and it must also be set before the FaturaKayit is created.
    ''' </summary>
    Friend Sirket As String = Islemler.SirketName
    ''' <summary>
    ''' Nothing until IrsaliyeToFatura or EskiFatura succeeds in creating it; Kaydet checks for
    ''' that.
    ''' </summary>
    Friend Fatura As FaturaKayit
    Protected Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)

    Protected txtEvrakNo As New TextBox With {.Name = "txtEvrakNo", .Width = 160}
    Protected txtTarih As New DateTimePicker With {.Name = "txtTarih", .Width = 120, .Format = DateTimePickerFormat.Short}
    Protected txtFisTipi As New TextBox With {.Name = "txtFisTipi", .Width = 60, .ReadOnly = True}
    Protected txtCarKod As New TextBox With {.Name = "txtCarKod", .Width = 120, .ReadOnly = True}
    Protected txtCarUnvan As New TextBox With {.Name = "txtCarUnvan", .Width = 300, .ReadOnly = True}
    Protected txtAciklama As New TextBox With {.Name = "txtAciklama", .Width = 300}
    Protected txtIrsaliyeler As New TextBox With {.Name = "txtIrsaliyeler", .Width = 300, .ReadOnly = True}
    Protected lblToplam As New Label With {.Name = "lblToplam", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Protected Grid As New DataGridView With {.Name = "Grid", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
    Protected btnKaydet As New Button With {.Name = "btnKaydet", .Text = "Kaydet", .Dock = DockStyle.Right, .Width = 100}
    Protected btnKapat As New Button With {.Name = "btnKapat", .Text = "Kapat", .Dock = DockStyle.Right, .Width = 100}

    Public Sub New()
        Text = "Fatura"
        Size = New Size(900, 560)
        StartPosition = FormStartPosition.CenterParent
        Dim Ust As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 96, .Padding = New Padding(4)}
        ' Captions and boxes are paired by index, so the two arrays must keep the same length and
        ' order.
        Dim Basliklar() As String = {"Fatura No", "Tarih", "Fiş Tipi", "Cari Kod", "Unvan", "Açıklama", "İrsaliyeler"}
        Dim Kutular() As Control = {txtEvrakNo, txtTarih, txtFisTipi, txtCarKod, txtCarUnvan, txtAciklama, txtIrsaliyeler}
        For I As Integer = 0 To Kutular.Length - 1
            Ust.Controls.Add(New Label With {.Text = Basliklar(I), .AutoSize = True, .Padding = New Padding(0, 6, 0, 0)})
            Ust.Controls.Add(Kutular(I))
        Next
        ' The label fills and the buttons dock right: btnKapat, added last, is docked first at the
        ' far right, with btnKaydet to its left.
        Dim Alt As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
        Alt.Controls.Add(lblToplam)
        Alt.Controls.Add(btnKaydet)
        Alt.Controls.Add(btnKapat)
        ' Ust and Alt are added after Grid, so they claim the top and bottom edges first and the
        ' grid fills the middle.
        Controls.Add(Grid)
        Controls.Add(Alt)
        Controls.Add(Ust)
        txtEvrakNo.Text = ""
        ' Stays off until IrsaliyeToFatura has filled a new invoice.
        btnKaydet.Enabled = False
        AddHandler btnKaydet.Click, AddressOf Kaydet
        AddHandler btnKapat.Click, Sub() Close()
    End Sub

    ''' <summary>Fills a new invoice of the given type from the delivery notes (their ref
    ''' numbers); Kaydet writes it.</summary>
    Public Sub IrsaliyeToFatura(IrsaliyeNo As List(Of Integer), FisTipNo As Integer)
        Try
            ' A new FaturaKayit on each call replaces any invoice the form held before.
            Fatura = New FaturaKayit(Baglan, Sirket)
            Fatura.Irsaliyeden(IrsaliyeNo, FisTipNo)
            Goster()
            ' Reached only if reading and showing succeeded; after an exception the button keeps
            ' its previous state.
            btnKaydet.Enabled = True
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>Shows the saved invoice with that ref number.</summary>
    Public Sub EskiFatura(RefNo As Integer)
        Try
            Fatura = New FaturaKayit(Baglan, Sirket)
            Fatura.Oku(RefNo)
            Goster()
            ' A saved invoice is view-only, so saving is switched off.
            btnKaydet.Enabled = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Protected Sub Goster()
        txtEvrakNo.Text = Fatura.EvrakNo
        ' RefNo 0 marks an invoice not saved yet; only then can the number, date and note be
        ' edited.
        txtEvrakNo.ReadOnly = Fatura.RefNo <> 0
        txtTarih.Value = Fatura.Tarih
        txtTarih.Enabled = Fatura.RefNo = 0
        txtAciklama.ReadOnly = Fatura.RefNo <> 0
        txtFisTipi.Text = Fatura.FisTipNo
        txtCarKod.Text = Fatura.CarKod
        txtCarUnvan.Text = Fatura.CarUnvan
        txtAciklama.Text = Fatura.Aciklama
        txtIrsaliyeler.Text = String.Join(", ", Fatura.Irsaliyeler)
        Text = If(Fatura.RefNo = 0, "Fatura (Yeni)", "Fatura " & Fatura.EvrakNo & " (Ref " & Fatura.RefNo & ")")
        ' Every column named in the loop below must exist in Kalemler, or the lookup by name
        ' returns no column and setting its header fails.
        Grid.DataSource = Fatura.Kalemler
        For Each C As String In {"FATHARIRSREFNO:İrsaliye", "FATHARKODTIP:Kod Tipi", "FATHARSTKKOD:Kod", "FATHARSTKCINS:Cins", "FATHARSTKBRM:Birim",
                                 "FATHARDEPOKOD:Depo", "FATHARMIKTAR:Miktar", "FATHARFIYAT:Fiyat", "FATHARTUTAR:Tutar", "FATHARINDTUTAR:İndirim",
                                 "FATHARKDVYUZ:KDV %", "FATHARKDVTUTAR:KDV Tutarı"}
            ' Each entry is split at ":" into column name and caption, so a caption must not
            ' contain ":".
            Dim P() As String = C.Split(":"c)
            Grid.Columns(P(0)).HeaderText = P(1)
        Next
        ' "N" plus the digit count; if HaneBoy.Tutar is 2, this gives "N2", with separators from
        ' the current culture.
        Dim F As String = "N" & Islemler.HaneBoy.Tutar
        lblToplam.Text = "Mal Toplamı: " & Fatura.MalTop.ToString(F) & "   İndirim: " & Fatura.IndTop.ToString(F) &
            "   KDV: " & Fatura.KdvTop.ToString(F) & "   Genel Toplam: " & Fatura.GenToplam.ToString(F)
    End Sub

    ''' <summary>Writes the invoice (one transaction: FATFIS, FATHAR, the notes marked invoiced,
    ''' the customer movement) and shows its numbers.</summary>
    Protected Sub Kaydet(sender As Object, e As EventArgs)
        Try
            ' Nothing to save, or already saved: leaving here prevents writing a saved invoice a
            ' second time.
            If Fatura Is Nothing OrElse Fatura.RefNo <> 0 Then Exit Sub
            ' The text boxes are not bound to Fatura, so the edits are copied back before Kaydet.
            Fatura.EvrakNo = txtEvrakNo.Text.Trim
            Fatura.Tarih = txtTarih.Value.Date
            Fatura.Aciklama = txtAciklama.Text.Trim
            Fatura.Kaydet()
            ' Redrawn from Fatura, so what Kaydet put there is shown; once RefNo is non-zero,
            ' Goster locks the fields.
            Goster()
            ' Only reached when Fatura.Kaydet did not throw; a failed save leaves the button on
            ' for another try.
            btnKaydet.Enabled = False
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
