Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports ObredexCommon

''' <summary>
''' One invoice: filled from delivery notes (IRSFIS + IRSHAR) or read from FATFIS / FATHAR, and
''' written in one transaction (FATFIS, FATHAR, the notes' invoice marks, the customer movement
''' in CARHAR). FrmFatura and FrmFaturalastirma both save through Kaydet.
''' </summary>
Friend Class FaturaKayit
    ''' <summary>
    ''' A RefNo of 0 means the invoice is not yet saved. Kaydet refuses any other value and sets
    ''' this field only after commit.
    ''' </summary>
    Public RefNo As Integer
    Public EvrakNo As String = ""
    Public Tarih As Date = Date.Today
    Public FisTipNo As Integer
    Public GcFlag As Integer
    Public IadeFlag As Integer
    Public CarKod As String = ""
    Public CarUnvan As String = ""
    Public Aciklama As String = ""
    ''' <summary>
    ''' The totals are carried as they are, not recomputed from Kalemler. Irsaliyeden sums the
    ''' notes' headers, Oku reads FATFIS, and Kaydet writes them unchanged.
    ''' </summary>
    Public MalTop, IndTop, KdvTop, GenToplam As Decimal
    ''' <summary>
    ''' Kaydet marks these notes as invoiced, and Oku refills the list from the notes that point to
    ''' this invoice.
    ''' </summary>
    Public Irsaliyeler As New List(Of Integer)
    ''' <summary>
    ''' The column set is fixed by the constructor. Oku copies FATHAR by these names, and
    ''' Irsaliyeden adds values in this column order.
    ''' </summary>
    Public Kalemler As DataTable

    Private Baglan As SqlConnection
    Private Db As String
    ''' <summary>
    ''' This is set only inside Kaydet. Komut attaches it to every command, so each statement of a
    ''' save runs in the one transaction; elsewhere it is Nothing.
    ''' </summary>
    Private Tran As SqlTransaction

    ''' <summary>Tables go to the given company database; an empty name or the connection's own
    ''' database leaves the names unqualified.</summary>
    Public Sub New(_Baglan As SqlConnection, Sirket As String)
        Baglan = _Baglan
        ' A company name other than the connection's database becomes a prefix. For example,
        ' Sirket "X" on a connection to "Y" gives Db "X..", and "{db}FATFIS" then runs as
        ' "X..FATFIS". A name equal to the database, in any case, gives "".
        Db = If(Sirket Is Nothing OrElse Sirket = "" OrElse String.Equals(Sirket, Baglan.Database, StringComparison.OrdinalIgnoreCase), "", Sirket & "..")
        Kalemler = New DataTable
        For Each C As String In {"FATHARIRSREFNO:I", "FATHARKODTIP:I", "FATHARSTKKOD:S", "FATHARSTKCINS:S", "FATHARSTKBRM:S", "FATHARDEPOKOD:S",
                                 "FATHARMIKTAR:D", "FATHARFIYAT:D", "FATHARTUTAR:D", "FATHARINDTUTAR:D", "FATHARKDVYUZ:D", "FATHARKDVTUTAR:D"}
            Dim P() As String = C.Split(":"c)
            Kalemler.Columns.Add(P(0), If(P(1) = "I", GetType(Integer), If(P(1) = "D", GetType(Decimal), GetType(String))))
        Next
    End Sub

    Private Function Komut(Sql As String, ParamArray Degerler() As Object) As SqlCommand
        Dim Cmd As New SqlCommand(Sql.Replace("{db}", Db), Baglan, Tran)
        For I As Integer = 0 To Degerler.Length - 1
            Cmd.Parameters.AddWithValue("@p" & I, If(Degerler(I), DBNull.Value))
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' Fill opens a closed connection and closes it again, but leaves an open one open, which is
    ''' what Kaydet relies on inside its transaction.
    ''' </summary>
    Private Function Tablo(Cmd As SqlCommand) As DataTable
        Dim Dt As New DataTable
        Using Da As New SqlDataAdapter(Cmd)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    ''' <summary>
    ''' Null, DBNull and blank text all count as 0. Any other text that is not a number makes CDec
    ''' throw.
    ''' </summary>
    Private Shared Function Sayi(V As Object) As Decimal
        If V Is Nothing OrElse IsDBNull(V) OrElse V.ToString.Trim = "" Then Return 0
        Return CDec(V)
    End Function

    Private Shared Function Yazi(V As Object) As String
        If V Is Nothing OrElse IsDBNull(V) Then Return ""
        Return V.ToString.Trim
    End Function

    ''' <summary>
    ''' The direction and return flags come from the invoice type, not from the notes. A missing
    ''' type stops the fill.
    ''' </summary>
    Private Sub TipGetir()
        Dim Dt As DataTable = Tablo(Komut("SELECT FATFTTIP, FATFTIADE FROM {db}FATFISTIP WHERE FATFTNO=@p0", FisTipNo))
        If Dt.Rows.Count = 0 Then Throw New Exception("Fatura Fiş Tipi Bulunamadı : " & FisTipNo)
        GcFlag = CInt(Sayi(Dt.Rows(0)("FATFTTIP")))
        IadeFlag = CInt(Sayi(Dt.Rows(0)("FATFTIADE")))
    End Sub

    ''' <summary>
    ''' Fills the invoice from the notes: one customer, cancelled or already invoiced notes are
    ''' refused; lines are the notes' uncancelled lines, totals the sum of the notes' totals (discount:
    ''' line discounts plus general discount), so the notes' general discount stays in.
    ''' </summary>
    Public Sub Irsaliyeden(Notlar As IEnumerable(Of Integer), _FisTipNo As Integer)
        FisTipNo = _FisTipNo
        TipGetir()
        ' The state is reset so that a second call does not add to the first. A throw part-way
        ' leaves in place the notes and lines read so far.
        Irsaliyeler.Clear()
        Kalemler.Rows.Clear()
        MalTop = 0 : IndTop = 0 : KdvTop = 0 : GenToplam = 0
        For Each Ref As Integer In Notlar
            ' A repeated ref is read once. For example, {5, 5, 7} reads notes 5 and 7.
            If Irsaliyeler.Contains(Ref) Then Continue For
            Dim Fis As DataTable = Tablo(Komut("SELECT * FROM {db}IRSFIS WHERE IRSFISREFNO=@p0", Ref))
            If Fis.Rows.Count = 0 Then Throw New Exception("İrsaliye Bulunamadı : " & Ref)
            Dim R As DataRow = Fis.Rows(0)
            If Sayi(R("IRSFISIPTALFLAG")) <> 0 Then Throw New Exception(Yazi(R("IRSFISEVRAKNO1")) & " Nolu İrsaliye İptal Edilmiş ...")
            If Sayi(R("IRSFISFATFLAG")) <> 0 OrElse Sayi(R("IRSFISFATREFNO")) <> 0 Then Throw New Exception(Yazi(R("IRSFISEVRAKNO1")) & " Nolu İrsaliyenin Faturası Bulunmaktadır ...")
            ' The first accepted note sets the customer. Each later note must carry the same
            ' trimmed code, or the whole fill is refused.
            If Irsaliyeler.Count = 0 Then
                CarKod = Yazi(R("IRSFISCARKOD"))
                CarUnvan = Yazi(R("IRSFISCARUNVAN"))
            ElseIf Yazi(R("IRSFISCARKOD")) <> CarKod Then
                Throw New Exception(Yazi(R("IRSFISCARUNVAN")) & " Unvanlı Cari Aynı Faturada Olamaz ")
            End If
            Irsaliyeler.Add(Ref)
            MalTop += Sayi(R("IRSFISMALTOP"))
            ' For example, line discounts of 10 and a general discount of 5 add 15 to IndTop.
            IndTop += Sayi(R("IRSFISKALINDYTOP")) + Sayi(R("IRSFISGENINDTOP"))
            KdvTop += Sayi(R("IRSFISKDVTUTARI"))
            GenToplam += Sayi(R("IRSFISGENTOPLAM"))
            For Each H As DataRow In Tablo(Komut("SELECT * FROM {db}IRSHAR WHERE IRSHARREFNO=@p0 ORDER BY IRSHARSIRANO", Ref)).Rows
                If Sayi(H("IRSHARIPTALFLAG")) <> 0 Then Continue For
                ' The values follow the constructor's column order, so IRSHARTOPLAMIND goes into
                ' FATHARINDTUTAR.
                Kalemler.Rows.Add(Ref, CInt(Sayi(H("IRSHARKODTIP"))), Yazi(H("IRSHARSTKKOD")), Yazi(H("IRSHARSTKCINS")), Yazi(H("IRSHARSTKBRM")), Yazi(H("IRSHARDEPOKOD")),
                                  Sayi(H("IRSHARMIKTAR")), Sayi(H("IRSHARFIYAT")), Sayi(H("IRSHARTUTAR")), Sayi(H("IRSHARTOPLAMIND")), Sayi(H("IRSHARKDVYUZ")), Sayi(H("IRSHARKDVTUTAR")))
            Next
        Next
        ' An empty Notlar also ends here.
        If Irsaliyeler.Count = 0 Then Throw New Exception("Faturalaşacak İrsaliye Bulunamadı ...")
    End Sub

    ''' <summary>Reads a saved invoice with its lines and the notes it invoiced.</summary>
    Public Sub Oku(_RefNo As Integer)
        Dim Fis As DataTable = Tablo(Komut("SELECT * FROM {db}FATFIS WHERE FATFISREFNO=@p0", _RefNo))
        If Fis.Rows.Count = 0 Then Throw New Exception("Fatura Bulunamadı : " & _RefNo)
        Dim R As DataRow = Fis.Rows(0)
        RefNo = _RefNo
        EvrakNo = Yazi(R("FATFISEVRAKNO"))
        Tarih = CDate(R("FATFISTAR"))
        FisTipNo = CInt(Sayi(R("FATFISTIPI")))
        GcFlag = CInt(Sayi(R("FATFISGCFLAG")))
        IadeFlag = CInt(Sayi(R("FATFISIADEFLAG")))
        CarKod = Yazi(R("FATFISCARKOD"))
        CarUnvan = Yazi(R("FATFISCARUNVAN"))
        Aciklama = Yazi(R("FATFISACIKLAMA"))
        MalTop = Sayi(R("FATFISMALTOP"))
        IndTop = Sayi(R("FATFISINDTOP"))
        KdvTop = Sayi(R("FATFISKDVTUTARI"))
        GenToplam = Sayi(R("FATFISGENTOPLAM"))
        Kalemler.Rows.Clear()
        ' RefNo was set just above, so the lines and notes are read for the invoice that was
        ' found.
        For Each H As DataRow In Tablo(Komut("SELECT * FROM {db}FATHAR WHERE FATHARREFNO=@p0 ORDER BY FATHARSIRANO", RefNo)).Rows
            Dim Yeni As DataRow = Kalemler.NewRow
            For Each C As DataColumn In Kalemler.Columns
                ' String columns go through Yazi and the others through Sayi, so a null in FATHAR
                ' reads as "" or 0.
                Yeni(C.ColumnName) = If(C.DataType Is GetType(String), CObj(Yazi(H(C.ColumnName))), CObj(Sayi(H(C.ColumnName))))
            Next
            Kalemler.Rows.Add(Yeni)
        Next
        Irsaliyeler.Clear()
        For Each I As DataRow In Tablo(Komut("SELECT IRSFISREFNO FROM {db}IRSFIS WHERE IRSFISFATREFNO=@p0 ORDER BY IRSFISREFNO", RefNo)).Rows
            Irsaliyeler.Add(CInt(I(0)))
        Next
    End Sub

    ''' <summary>
    ''' Writes the invoice in one transaction: the next document number of the type when none is
    ''' given, FATFIS and FATHAR, the notes marked invoiced (a note invoiced meanwhile rolls it all
    ''' back), and the customer movement: goods going out (a sale, a purchase return) debit the
    ''' customer, goods coming in credit it. Returns the invoice's ref number.
    ''' </summary>
    Public Function Kaydet() As Integer
        ' An invoice that was read or already saved cannot be inserted again.
        If RefNo <> 0 Then Throw New Exception("Fatura Zaten Kayıtlı ...")
        ' The Finally block closes the connection only when this method opened it, so a caller's
        ' open connection stays open.
        Dim Acik As Boolean = Baglan.State = ConnectionState.Open
        If Not Acik Then Baglan.Open()
        Dim Otomatik As Boolean = EvrakNo.Trim = ""
        Tran = Baglan.BeginTransaction
        Try
            If Otomatik Then
                ' The increment comes before the read, inside the transaction. The update holds
                ' the type row until commit, so two saves of one type get different numbers. For
                ' example, series "A" with FATFTSONNO 41 becomes 42, giving "A000000042".
                Komut("UPDATE {db}FATFISTIP SET FATFTSONNO=FATFTSONNO+1 WHERE FATFTNO=@p0", FisTipNo).ExecuteNonQuery()
                Dim Dt As DataTable = Tablo(Komut("SELECT FATFTSERI, FATFTSONNO FROM {db}FATFISTIP WHERE FATFTNO=@p0", FisTipNo))
                EvrakNo = Yazi(Dt.Rows(0)("FATFTSERI")) & CInt(Dt.Rows(0)("FATFTSONNO")).ToString("000000000")
            End If
            ' SCOPE_IDENTITY returns the identity of this FATFIS insert. The cancel flag starts at
            ' 0, and the user comes from Islemler.KulKod.
            Dim Yeni As Integer = CInt(Komut("INSERT INTO {db}FATFIS (FATFISEVRAKNO, FATFISTAR, FATFISTIPI, FATFISGCFLAG, FATFISIADEFLAG, FATFISCARKOD, FATFISCARUNVAN, FATFISACIKLAMA, " &
                "FATFISMALTOP, FATFISINDTOP, FATFISKDVTUTARI, FATFISGENTOPLAM, FATFISIPTALFLAG, FATFISKULKOD) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, 0, @p12); " &
                "SELECT CAST(SCOPE_IDENTITY() AS INT)", EvrakNo, Tarih.Date, FisTipNo, GcFlag, IadeFlag, CarKod, CarUnvan, Aciklama, MalTop, IndTop, KdvTop, GenToplam, Islemler.KulKod).ExecuteScalar())
            Dim Sira As Integer = 0
            For Each H As DataRow In Kalemler.Rows
                ' Line numbers start at 1 and follow the order of Kalemler.
                Sira += 1
                Komut("INSERT INTO {db}FATHAR (FATHARREFNO, FATHARSIRANO, FATHARIRSREFNO, FATHARKODTIP, FATHARSTKKOD, FATHARSTKCINS, FATHARSTKBRM, FATHARDEPOKOD, FATHARMIKTAR, " &
                    "FATHARFIYAT, FATHARTUTAR, FATHARINDTUTAR, FATHARKDVYUZ, FATHARKDVTUTAR, FATHARTAR, FATHARGCFLAG) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15)",
                    Yeni, Sira, H("FATHARIRSREFNO"), H("FATHARKODTIP"), H("FATHARSTKKOD"), H("FATHARSTKCINS"), H("FATHARSTKBRM"), H("FATHARDEPOKOD"), H("FATHARMIKTAR"),
                     H("FATHARFIYAT"), H("FATHARTUTAR"), H("FATHARINDTUTAR"), H("FATHARKDVYUZ"), H("FATHARKDVTUTAR"), Tarih.Date, GcFlag).ExecuteNonQuery()
            Next
            For Each Irs As Integer In Irsaliyeler
                ' Only a note not yet linked to an invoice is updated. A count other than 1 means
                ' another invoice took it after Irsaliyeden, and the throw rolls everything back.
                Dim Adet As Integer = Komut("UPDATE {db}IRSFIS SET IRSFISFATFLAG=1, IRSFISFATREFNO=@p0, IRSFISFATTAR=@p1, IRSFISFATURANO=@p2 " &
                    "WHERE IRSFISREFNO=@p3 AND ISNULL(IRSFISFATREFNO,0)=0", Yeni, Tarih.Date, EvrakNo, Irs).ExecuteNonQuery()
                If Adet <> 1 Then Throw New Exception("İrsaliye Faturalaştırılamadı (başka bir faturaya bağlanmış olabilir) : " & Irs)
            Next
            ' GcFlag 2 puts GenToplam in CARHARBORC, and any other value puts it in CARHARALACAK.
            ' For example, 1180 with GcFlag 2 writes debit 1180 and credit 0.
            Dim Borc As Boolean = GcFlag = 2
            Komut("INSERT INTO {db}CARHAR (CARHARCARKOD, CARHARTARIH, CARHARACIKLAMA, CARHAREVRAKNO, CARHARBORC, CARHARALACAK, CARHARMODUL, CARHARMODULREFNO) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                CarKod, Tarih.Date, If(Aciklama <> "", Aciklama, "Fatura " & EvrakNo), EvrakNo, If(Borc, GenToplam, 0D), If(Borc, 0D, GenToplam), CInt(Obredex.Enums.Moduller.Fatura), Yeni).ExecuteNonQuery()
            Tran.Commit()
            ' RefNo changes only after the commit succeeds, so a failed save can be retried on the
            ' same object.
            RefNo = Yeni
            Return Yeni
        Catch ex As Exception
            Try
                ' A failing rollback is ignored so that the original error is the one rethrown.
                Tran.Rollback()
            Catch
            End Try
            ' The number counter increment was rolled back too, so an automatic number is cleared
            ' and the next attempt draws again. A number typed by the user is kept.
            If Otomatik Then EvrakNo = ""
            Throw
        Finally
            ' Clearing Tran keeps later Komut calls, such as those in Oku, outside a finished
            ' transaction.
            Tran = Nothing
            If Not Acik Then Baglan.Close()
        End Try
    End Function
End Class
