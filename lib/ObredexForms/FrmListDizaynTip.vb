Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Linq
Imports ObredexCommon

''' <summary>
''' The print designs (DIZAYN) of one document kind. Picking one (double-click, Enter or Yazdır)
''' prints the document with that ref number - header, lines and totals of the delivery note,
''' stock slip or invoice - through a print preview.
''' </summary>
Public Class FrmListDizaynTip
    Inherits Form
    ''' <summary>
    ''' Shared by Liste and Tablo; each SqlDataAdapter opens it for its query.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim Modul As Obredex.Enums.Design.Moduller
    ''' <summary>
    ''' Kept as text and converted with CInt in Tablo; a non-numeric value throws there, and Sec's
    ''' handler reports it.
    ''' </summary>
    Dim RefNo As String
    Dim Yazici As String
    Dim txtara As New TextBox With {.Name = "txtara", .Dock = DockStyle.Top}
    Dim Grid As New DataGridView With {.Name = "Grid", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False,
        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Dim btnYazdir As New Button With {.Name = "btnYazdir", .Text = "Yazdır", .Dock = DockStyle.Bottom}

    ' The document of each kind: header table and key, line table, its key and order column,
    ' header fields, line columns and totals as "COLUMN:Caption".
    Private Class Belge
        ''' <summary>
        ''' Table and column names are fixed here and are later pasted into SQL text; only the ref
        ''' number goes in as a parameter.
        ''' </summary>
        Public Baslik, Fis, FisKey, Har, HarKey, Sira As String
        Public FisAlan(), HarAlan(), Toplam() As String
    End Class

    Private Shared Function BelgeGetir(M As Obredex.Enums.Design.Moduller) As Belge
        Select Case M
            Case Obredex.Enums.Design.Moduller.TICARI_IRSALIYE
                Return New Belge With {.Baslik = "İRSALİYE", .Fis = "IRSFIS", .FisKey = "IRSFISREFNO", .Har = "IRSHAR", .HarKey = "IRSHARREFNO", .Sira = "IRSHARSIRANO",
                    .FisAlan = {"IRSFISEVRAKNO1:Evrak No", "IRSFISTAR:Tarih", "IRSFISCARKOD:Cari Kod", "IRSFISCARUNVAN:Unvan", "IRSFISVERDAIRE:Vergi Dairesi", "IRSFISVERHESNO:Vergi No", "IRSFISADRES1:Adres", "IRSFISACIKLAMA3:Not"},
                    .HarAlan = {"IRSHARSTKKOD:Kod", "IRSHARSTKCINS:Cins", "IRSHARMIKTAR:Miktar", "IRSHARSTKBRM:Birim", "IRSHARFIYAT:Fiyat", "IRSHARKDVYUZ:KDV %", "IRSHARTUTAR:Tutar"},
                    .Toplam = {"IRSFISMALTOP:Mal Toplamı", "IRSFISKALINDYTOP:Satır İndirimi", "IRSFISGENINDTOP:Genel İndirim", "IRSFISKDVMATRAHI:KDV Matrahı", "IRSFISKDVTUTARI:KDV", "IRSFISGENTOPLAM:Genel Toplam"}}
            Case Obredex.Enums.Design.Moduller.STOK_FISI
                Return New Belge With {.Baslik = "STOK FİŞİ", .Fis = "STKFIS", .FisKey = "STKFISREFNO", .Har = "STKHAR", .HarKey = "STKHARREFNO", .Sira = "STKHARSIRANO",
                    .FisAlan = {"STKFISEVRAKNO1:Evrak No", "STKFISTAR:Tarih", "STKFISCARKOD:Cari Kod", "STKFISCARUNVAN:Unvan", "STKFISANADEPO:Depo", "STKFISACIKLAMA:Açıklama"},
                    .HarAlan = {"STKHARSTKKOD:Kod", "STKHARSTKCINS:Cins", "STKHARDEPOKOD:Depo", "STKHARMIKTAR:Miktar", "STKHARSTKBRM:Birim", "STKHARFIYAT:Fiyat", "STKHARTUTAR:Tutar"},
                    .Toplam = {"STKFISMALTOP:Toplam", "STKFISGENTOPLAM:Genel Toplam"}}
            ' Any kind other than the two above is printed as an invoice.
            Case Else
                Return New Belge With {.Baslik = "FATURA", .Fis = "FATFIS", .FisKey = "FATFISREFNO", .Har = "FATHAR", .HarKey = "FATHARREFNO", .Sira = "FATHARSIRANO",
                    .FisAlan = {"FATFISEVRAKNO:Fatura No", "FATFISTAR:Tarih", "FATFISCARKOD:Cari Kod", "FATFISCARUNVAN:Unvan", "FATFISACIKLAMA:Açıklama"},
                    .HarAlan = {"FATHARSTKKOD:Kod", "FATHARSTKCINS:Cins", "FATHARMIKTAR:Miktar", "FATHARSTKBRM:Birim", "FATHARFIYAT:Fiyat", "FATHARKDVYUZ:KDV %", "FATHARTUTAR:Tutar"},
                    .Toplam = {"FATFISMALTOP:Mal Toplamı", "FATFISINDTOP:İndirim", "FATFISKDVTUTARI:KDV", "FATFISGENTOPLAM:Genel Toplam"}}
        End Select
    End Function

    ''' <summary>Filtre narrows the design list by name; Yazici is the printer to use (empty: the
    ''' default printer).</summary>
    Public Sub New(_Modul As Obredex.Enums.Design.Moduller, _RefNo As String, Filtre As String, _Yazici As String)
        Modul = _Modul
        RefNo = _RefNo
        Yazici = _Yazici
        Text = "Dizayn Listesi - " & BelgeGetir(Modul).Baslik
        Size = New Size(420, 320)
        StartPosition = FormStartPosition.CenterParent
        KeyPreview = True
        ' The grid fills and is added first, so the top search box and the bottom button, added
        ' later, are docked before it.
        Controls.Add(Grid)
        Controls.Add(txtara)
        Controls.Add(btnYazdir)
        ' Set before the handler is attached, so no query runs here; OnLoad runs the first one.
        txtara.Text = Filtre
        AddHandler txtara.TextChanged, Sub() Liste()
        AddHandler Grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Sec()
        AddHandler btnYazdir.Click, Sub() Sec()
    End Sub

    Sub Liste()
        Try
            ' Lists only this kind's designs, searched by name; "*" becomes the SQL wildcard "%".
            Dim Cmd As New SqlCommand("SELECT DIZAYNNO, DIZAYNADI FROM DIZAYN WHERE DIZAYNMODUL=@Modul AND DIZAYNADI LIKE '%' + @Ara + '%' ORDER BY DIZAYNNO", Baglan)
            Cmd.Parameters.AddWithValue("@Modul", CInt(Modul))
            Cmd.Parameters.AddWithValue("@Ara", txtara.Text.Trim.Replace("*", "%"))
            Dim Dt As New DataTable
            Using Da As New SqlDataAdapter(Cmd)
                Da.Fill(Dt)
            End Using
            Grid.DataSource = Dt
            Grid.Columns("DIZAYNNO").HeaderText = "No"
            Grid.Columns("DIZAYNADI").HeaderText = "Dizayn"
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Sub Sec()
        Try
            If Grid.CurrentRow Is Nothing Then Exit Sub
            Dim DR As DataRow = CType(Grid.CurrentRow.DataBoundItem, DataRowView).Row
            ' Only the design's name is passed on, and it appears in the title; the layout comes
            ' from BelgeGetir.
            Dim Bs As Baski = Hazirla(DR("DIZAYNADI").ToString.Trim)
            ' Nothing means the document was not found, and Hazirla has already shown a message.
            If Bs Is Nothing Then Exit Sub
            Onizle(Bs)
            ' OK is set only after the preview window has been closed.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>The preview: the pages drawn into A4 images (100 per inch, the unit of page bounds;
    ''' this works with no printer installed); Yazdır there sends the document to the printer.</summary>
    Private Sub Onizle(Bs As Baski)
        Using F As New Form With {.Name = "FrmOnizleme", .Text = Bs.Ad, .Size = New Size(900, 700), .StartPosition = FormStartPosition.CenterParent}
            Dim Akis As New FlowLayoutPanel With {.Name = "Sayfalar", .Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.Gray}
            ' Sayfalar calls Basla and then Ciz page by page, so every page is drawn before the
            ' window opens.
            For Each Resim As Bitmap In Bs.Sayfalar
                Akis.Controls.Add(New PictureBox With {.Image = Resim, .Size = Resim.Size, .Margin = New Padding(10)})
            Next
            Dim btnYazici As New Button With {.Name = "btnYazici", .Text = "Yazdır", .Dock = DockStyle.Top}
            AddHandler btnYazici.Click, Sub()
                                            Try
                                                ' BeginPrint calls Basla again, so printing starts
                                                ' from the first line even though the preview has
                                                ' already run the counters to the end.
                                                Dim Doc As New PrintDocument With {.DocumentName = Bs.Ad}
                                                ' With an empty name, PrintDocument keeps the
                                                ' default printer.
                                                If Yazici <> "" Then Doc.PrinterSettings.PrinterName = Yazici
                                                AddHandler Doc.BeginPrint, Sub() Bs.Basla()
                                                ' MarginBounds is in hundredths of an inch, the same
                                                ' unit the preview's bitmaps use.
                                                AddHandler Doc.PrintPage, Sub(s, e) e.HasMorePages = Bs.Ciz(e.Graphics, e.MarginBounds)
                                                Doc.Print()
                                            Catch ex As Exception
                                                Msg.Hata(ex)
                                            End Try
                                        End Sub
            F.Controls.Add(Akis)
            F.Controls.Add(btnYazici)
            F.KeyPreview = True
            ' KeyPreview lets Escape close the preview whichever control has focus.
            AddHandler F.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then F.Close()
            F.ShowDialog(Me)
        End Using
    End Sub

    ' A document ready to print: Basla starts over, Ciz draws the next page into the given
    ' bounds and tells whether more pages follow.
    Private Class Baski
        Public Ad As String
        Public Basla As Action
        Public Ciz As Func(Of Graphics, Rectangle, Boolean)

        Public Function Sayfalar() As List(Of Bitmap)
            Dim Liste As New List(Of Bitmap)
            Basla()
            Dim Devam As Boolean = True
            While Devam
                ' 827 × 1169 pixels is A4 (8.27 × 11.69 inches) at 100 per inch; the rectangle
                ' leaves 50 on each side, giving 727 × 1069.
                Dim Resim As New Bitmap(827, 1169)
                Using G As Graphics = Graphics.FromImage(Resim)
                    G.Clear(Color.White)
                    ' Pages are added until Ciz reports that no page follows.
                    Devam = Ciz(G, New Rectangle(50, 50, 727, 1069))
                End Using
                Liste.Add(Resim)
            End While
            Return Liste
        End Function
    End Class

    Private Function Tablo(Sql As String) As DataTable
        Dim Cmd As New SqlCommand(Sql, Baglan)
        ' Every query of this form is keyed by @Ref, taken from RefNo.
        Cmd.Parameters.AddWithValue("@Ref", CInt(RefNo))
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Cmd)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    Private Shared Function Deger(V As Object) As String
        ' NULL and DBNull are printed as empty text.
        If V Is Nothing OrElse IsDBNull(V) Then Return ""
        If TypeOf V Is Date Then Return CDate(V).ToString("dd.MM.yyyy")
        ' Decimal and Double values get the amount digit count, quantities included; other numeric
        ' types fall through to plain ToString.
        If TypeOf V Is Decimal OrElse TypeOf V Is Double Then Return CDec(V).ToString("N" & Islemler.HaneBoy.Tutar)
        Return V.ToString.Trim
    End Function

    ''' <summary>Reads the document and builds the page(s): title, header fields, the lines as a
    ''' table continued on further pages, then the totals.</summary>
    Private Function Hazirla(Dizayn As String) As Baski
        Dim B As Belge = BelgeGetir(Modul)
        ' The table and key names come only from Belge; the ref number goes in as @Ref.
        Dim Fis As DataTable = Tablo("SELECT * FROM " & B.Fis & " WHERE " & B.FisKey & "=@Ref")
        If Fis.Rows.Count = 0 Then
            Msg.Mesaj("Yazdırılacak Kayıt Bulunamadı ...", True)
            Return Nothing
        End If
        Dim Har As DataTable = Tablo("SELECT * FROM " & B.Har & " WHERE " & B.HarKey & "=@Ref")
        ' Lines follow the order column when the table has one, otherwise the table's own order.
        Dim Satirlar As DataRow() = If(Har.Columns.Contains(B.Sira), Har.Select("", B.Sira), Har.Select())
        ' Entries whose column is missing from the table are dropped, and each remaining entry is
        ' {column, caption}.
        Dim Alanlar = Function(Liste() As String, T As DataTable) (From A In Liste Let P = A.Split(":"c) Where T.Columns.Contains(P(0)) Select P).ToList
        Dim FisAlan = Alanlar(B.FisAlan, Fis), HarAlan = Alanlar(B.HarAlan, Har), Toplam = Alanlar(B.Toplam, Fis)
        ' Sonraki, the next line to draw, and Sayfa, the page counter, are shared by both lambdas;
        ' Basla resets them so that each run starts again.
        Dim Sonraki As Integer = 0, Sayfa As Integer = 0
        Dim Bs As New Baski With {.Ad = B.Baslik & " " & RefNo}
        Bs.Basla = Sub()
                       Sonraki = 0
                       Sayfa = 0
                   End Sub
        Bs.Ciz =
            Function(G As Graphics, Alan As Rectangle) As Boolean
                Dim Yazi As New Font("Arial", 9), Kalin As New Font("Arial", 9, FontStyle.Bold), Buyuk As New Font("Arial", 14, FontStyle.Bold)
                Dim Sol As Single = Alan.Left, Y As Single = Alan.Top, Gen As Single = Alan.Width
                ' One text row is the font height plus 2.
                Dim Satir As Single = Yazi.GetHeight(G) + 2
                G.DrawString(B.Baslik & "  (" & Dizayn & ")", Buyuk, Brushes.Black, Sol, Y)
                Y += Buyuk.GetHeight(G) + 6
                ' Header fields are drawn on page 1 only; later pages repeat just the title and
                ' the column headings.
                Sayfa += 1
                If Sayfa = 1 Then
                    For Each P In FisAlan
                        G.DrawString(P(1) & " : " & Deger(Fis.Rows(0)(P(0))), Yazi, Brushes.Black, Sol, Y)
                        Y += Satir
                    Next
                    Y += Satir
                End If
                ' Equal-width columns: 7 line fields over 727 give about 103.9 each.
                Dim Kolon As Single = If(HarAlan.Count = 0, Gen, Gen / HarAlan.Count)
                For I As Integer = 0 To HarAlan.Count - 1
                    G.DrawString(HarAlan(I)(1), Kalin, Brushes.Black, New RectangleF(Sol + I * Kolon, Y, Kolon, Satir))
                Next
                Y += Satir
                G.DrawLine(Pens.Black, Sol, Y, Sol + Gen, Y)
                Y += 2
                ' Lines are drawn while the next one still fits above the bottom margin.
                While Sonraki < Satirlar.Length AndAlso Y + Satir <= Alan.Bottom
                    For I As Integer = 0 To HarAlan.Count - 1
                        G.DrawString(Deger(Satirlar(Sonraki)(HarAlan(I)(0))), Yazi, Brushes.Black, New RectangleF(Sol + I * Kolon, Y, Kolon, Satir))
                    Next
                    Y += Satir
                    Sonraki += 1
                End While
                ' Another page is requested while lines remain or while the totals block (a rule
                ' plus one row per total) does not fit. With 4 totals, 5 row heights must remain
                ' below Y, otherwise the totals go alone onto the next page.
                If Sonraki < Satirlar.Length OrElse Y + Satir * (Toplam.Count + 1) > Alan.Bottom Then
                    Return True
                End If
                G.DrawLine(Pens.Black, Sol, Y, Sol + Gen, Y)
                Y += Satir
                For Each P In Toplam
                    ' Totals start at the middle of the page width.
                    G.DrawString(P(1) & " : " & Deger(Fis.Rows(0)(P(0))), Kalin, Brushes.Black, Sol + Gen / 2, Y)
                    Y += Satir
                Next
                Return False
            End Function
        Return Bs
    End Function

    Protected Overrides Function ProcessCmdKey(ByRef m As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Close()
            Return True
        ElseIf keyData = Keys.Enter AndAlso Grid.Rows.Count > 0 Then
            Sec()
            Return True
        End If
        Return MyBase.ProcessCmdKey(m, keyData)
    End Function

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' The first query runs here, after the form is created.
        Liste()
    End Sub
End Class
