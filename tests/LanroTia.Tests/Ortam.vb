Imports System.IO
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
End Module
