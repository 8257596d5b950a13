Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.XtraEditors
Imports ObredexCommon

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the SQL Server stand-in once for the test run on a fresh data folder made from db/,
''' and fills the session the way the program's start does.
''' </summary>
Public Module Ortam
    ''' <summary>The stand-in's port for the tests; LANROTIA_TEST_PORT moves it so that runs can go side by side.</summary>
    Public ReadOnly Port As Integer = CInt(If(Environment.GetEnvironmentVariable("LANROTIA_TEST_PORT"), "14331"))
    Private Sunucu As SqlServer.TdsSunucu
    Private Hata As Exception
    Private Hazir As Boolean
    Private Sira As Integer
    Private Bekci As Timer

    Public ReadOnly Property Kok As String
        Get
            Dim d = New DirectoryInfo(If(Environment.GetEnvironmentVariable("LANROTIA_ROOT"), AppDomain.CurrentDomain.BaseDirectory))
            Do Until File.Exists(Path.Combine(d.FullName, "LanroTia.sln"))
                d = d.Parent
            Loop
            Return d.FullName
        End Get
    End Property

    Public ReadOnly Property BaglantiCumlesi As String
        Get
            Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=SIRKET01;User ID=sa;Password=sa;Pooling=False"
        End Get
    End Property

    ''' <summary>Called by every test before it touches the database or a form.</summary>
    Public Sub Hazirla()
        If Hata IsNot Nothing Then Throw New Exception("set-up failed before", Hata)
        If Hazir Then Return
        Try
            Dim veri = Path.Combine(Path.GetTempPath(), "lanrotia-test-" & Guid.NewGuid().ToString("N"))
            Dim db = Path.Combine(Kok, "db")
            For Each Onek In {"master", "company"}
                Dim ad = If(Onek = "master", "MASTERDB", "SIRKET01")
                For Each f In Directory.GetFiles(db, Onek & "*.sql").OrderBy(Function(x) If(Path.GetFileName(x) = Onek & ".sql", "", Path.GetFileName(x)), StringComparer.Ordinal)
                    SqlServer.Program.BetikCalistir(veri, ad, File.ReadAllText(f))
                Next
            Next
            Sunucu = New SqlServer.TdsSunucu(veri, Port)
            Sunucu.Baslat()
            Islemler.Baglan(BaglantiCumlesi, "SIRKET01", "MASTERDB", "ADMIN", Path.Combine(veri, "Layout"), "LanroTia")
            Hazir = True
            BekciKur()
        Catch ex As Exception
            Hata = ex
            Throw
        End Try
    End Sub

    ''' <summary>A key pressed on a control: its KeyDown handlers run as they do for the user's key.</summary>
    Public Sub Tus(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        Pompala()
    End Sub

    ''' <summary>Lets the forms handle what is waiting for them.</summary>
    Public Sub Pompala()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Before a call that opens a modal window, arranges for the first window that opens to be
    ''' handed to the answer, which acts on it as a user would (fill, pick, close).
    ''' </summary>
    Public Sub Yanitla(yanit As Action(Of Form))
        Dim Acik = Application.OpenForms.Cast(Of Form)().ToList()
        Dim Zaman As New Timer With {.Interval = 100}
        AddHandler Zaman.Tick, Sub()
                                   Dim Yeni = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not Acik.Contains(f) AndAlso f.Visible)
                                   If Yeni Is Nothing Then Return
                                   Zaman.Stop()
                                   yanit(Yeni)
                               End Sub
        Zaman.Start()
    End Sub

    ''' <summary>
    ''' Tus for use inside a Yanitla answer on a modal window: the key without DoEvents, which
    ''' under Mono would keep the window's modal loop from ending when the key closes it.
    ''' </summary>
    Public Sub DiyalogTus(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' A key pressed in a grid (GridControl) as the user presses it: through the grid's own key
    ''' handling, so the view's KeyDown handlers run as well as the control's.
    ''' </summary>
    Public Sub IzgaraTus(grid As Control, k As Keys)
        Dim Tablo = grid.Controls.OfType(Of DataGridView)().First()
        Tablo.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tablo, {Message.Create(Tablo.Handle, &H100, New IntPtr(k), IntPtr.Zero), k})
        Pompala()
    End Sub

    ''' <summary>
    ''' Message boxes nobody answers in a test are written out and closed after a while, so a test
    ''' fails instead of hanging.
    ''' </summary>
    Private Sub BekciKur()
        Dim Gorulen As New Dictionary(Of Form, Date)
        Bekci = New Timer With {.Interval = 500}
        AddHandler Bekci.Tick, Sub()
                                   For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name = "ObredexMesaj" AndAlso x.Visible).ToList()
                                       If Not Gorulen.ContainsKey(m) Then Gorulen(m) = Now
                                       If (Now - Gorulen(m)).TotalSeconds > 4 Then
                                           Console.WriteLine("MESAJ: " & m.Controls("lblMesaj").Text)
                                           m.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
        Bekci.Start()
    End Sub

    ''' <summary>Runs the SQL on its own connection with the values as @p0, @p1, ...; gives the first cell.</summary>
    Public Function Deger(sql As String, ParamArray p() As Object) As Object
        Using c As New SqlConnection(BaglantiCumlesi)
            c.Open()
            Dim Cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, p(i))
            Next
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A code no other test uses: the prefix, a running number and a random part.</summary>
    Public Function YeniKod(onek As String) As String
        Sira += 1
        Return onek & Sira & Guid.NewGuid.ToString("N").Substring(0, 5).ToUpper
    End Function

    ''' <summary>
    ''' Before a call that shows a message box: the box is answered OK and its text goes to
    ''' metinler (when given).
    ''' </summary>
    Public Sub Onayla(Optional metinler As List(Of String) = Nothing)
        Yanitla(Sub(m)
                    If metinler IsNot Nothing Then metinler.Add(m.Controls("lblMesaj").Text)
                    CType(m.Controls("btnTamam"), Button).PerformClick()
                End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action; each message box it shows is answered (OK, or Vazgeç where iptal says so),
    ''' each other window it opens goes to yanit (or is closed). Gives the message boxes' texts and
    ''' the windows' titles.
    ''' </summary>
    Public Function Pencereler(islem As Action, Optional yanit As Action(Of Form) = Nothing, Optional iptal As Func(Of String, Boolean) = Nothing) As List(Of String)
        Dim Metinler As New List(Of String)
        Dim Acik = Application.OpenForms.Cast(Of Form)().ToList()
        Dim Zaman As New Timer With {.Interval = 50}
        AddHandler Zaman.Tick, Sub()
                                   For Each w In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not Acik.Contains(x)).ToList()
                                       Acik.Add(w)
                                       If w.Name = "ObredexMesaj" Then
                                           Dim Metin = w.Controls("lblMesaj").Text
                                           Metinler.Add(Metin)
                                           Dim b = If(iptal IsNot Nothing AndAlso iptal(Metin) AndAlso w.Controls("btnIptal") IsNot Nothing, "btnIptal", "btnTamam")
                                           CType(w.Controls(b), Button).PerformClick()
                                       Else
                                           Metinler.Add(w.Text)
                                           Dim Pencere = w
                                           w.BeginInvoke(New Action(Sub()
                                                                        Try
                                                                            If yanit IsNot Nothing Then yanit(Pencere) Else Pencere.Close()
                                                                        Catch ex As Exception
                                                                            Metinler.Add(ex.ToString) : Pencere.Close()
                                                                        End Try
                                                                    End Sub))
                                       End If
                                   Next
                               End Sub
        Zaman.Start()
        Try
            islem() : Pompala()
        Finally
            Zaman.Stop()
        End Try
        Return Metinler
    End Function

    ''' <summary>The first DataGridView inside the control (the grid of a list window).</summary>
    Public Function Izgara(c As Control) As DataGridView
        If TypeOf c Is DataGridView Then Return c
        For Each a As Control In c.Controls
            Dim g = Izgara(a)
            If g IsNot Nothing Then Return g
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Picks, as a double-click does, the row of the window's list whose first cell is kod; with
    ''' no such row the window is closed.
    ''' </summary>
    Public Sub Sec(w As Control, kod As String)
        Dim l = Izgara(w)
        For r = 0 To l.Rows.Count - 1
            If l.Rows(r).Cells(0).Value IsNot Nothing AndAlso l.Rows(r).Cells(0).Value.ToString.Trim = kod Then
                l.CurrentCell = l.Rows(r).Cells(0)
                GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New DataGridViewCellEventArgs(0, r)})
                Return
            End If
        Next
        w.FindForm().Close()
    End Sub

    ''' <summary>Clicks the editor's button and picks kod in the list that opens.</summary>
    Public Sub Sec(e As ButtonEdit, kod As String)
        Secerek(Sub() e.PerformClick(e.Properties.Buttons(0)), kod)
    End Sub

    ''' <summary>Runs the action and picks kod in the list window it opens; gives the window's type name.</summary>
    Public Function Secerek(islem As Action, kod As String) As String
        Dim Ad As String = Nothing
        Yanitla(Sub(l)
                    Ad = l.GetType().Name
                    Sec(l, kod)
                End Sub)
        islem() : Pompala()
        Return Ad
    End Function

    ''' <summary>A customer (with a tax number) and an item with one unique code.</summary>
    Public Function Kartlar() As String
        Dim k = YeniKod("KY")
        Deger("INSERT INTO CARKART (CARKOD, CARUNVAN, CARVERHESNO) VALUES (@p0, @p1, @p2)", k, "Müşteri " & k, "9" & (CLng(Math.Abs(Guid.NewGuid.GetHashCode())) Mod 1000000000).ToString("000000000"))
        Deger("INSERT INTO STKKART (STKKOD, STKCINSI, STKBIRIM) VALUES (@p0, @p1, 'ADET')", k, "Ürün " & k)
        Return k
    End Function

    ''' <summary>FrmIrsaliye as the start opens it, with a new note of the type, the customer and one line of its item at 10.</summary>
    Public Function IrsaliyeFormu(kod As String, Optional tip As Integer = 2, Optional miktar As Decimal = 3) As FrmIrsaliye
        Dim f As New FrmIrsaliye()
        f.Show() : Pompala()
        f.yeni_irsaliye(tip)
        f.txtIrsFisCarKod.Text = kod
        Tus(f.txtIrsFisCarKod, Keys.Enter)
        Dim g = f.GridViewIrsaliyeKalem
        g.FocusedRowHandle = 0
        g.SetRowCellValue(0, "IRSHARSTKKOD", kod)
        g.SetRowCellValue(0, "IRSHARMIKTAR", miktar)
        g.SetRowCellValue(0, "IRSHARFIYAT", 10D)
        Pompala()
        Return f
    End Function
End Module
