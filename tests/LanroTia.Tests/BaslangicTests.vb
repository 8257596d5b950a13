Imports System.Collections.ObjectModel
Imports System.Reflection
Imports ObredexCommon

Public Class BaslangicTests
    ' S1: the start's Startup handler fills the session from the settings (here pointed at the
    ' test's server), and with no word OnCreateMainForm makes the delivery note list, which lists
    ' the notes.
    <Fact>
    Public Sub S1_StartFillsTheSessionAndOpensTheList()
        Hazirla()
        Dim Ref = FrmListIrsaliyeTests.Irsaliye(Kartlar())
        Dim Program = GetType(FrmListIrsaliye).Assembly
        ' The settings object is reached through the program assembly's My.MySettings.Default and
        ' indexed by setting name, so the Startup handler reads the test server's connection
        ' string and layout folder instead of the configured ones.
        Dim Ayarlar = CType(Program.GetType("LanroTia.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Ayarlar("BaglantiCumlesi") = BaglantiCumlesi
        Ayarlar("LayoutKlasoru") = Islemler.LayoutPath
        Dim Tip = Program.GetType("LanroTia.My.MyApplication")
        ' The instance is created with non-public constructors allowed, and it is used directly
        ' without running the application's message loop.
        Dim Uygulama = Activator.CreateInstance(Tip, True)
        ' The current command object is kept so that the NotSame check below proves Startup
        ' replaced it.
        Dim Onceki = Islemler.Command
        ' The handler's (sender, e) signature is satisfied by passing the application itself as
        ' sender and an empty argument list.
        Tip.GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Uygulama, {Uygulama, New ApplicationServices.StartupEventArgs(New ReadOnlyCollection(Of String)(New List(Of String)))})
        Assert.NotSame(Onceki, Islemler.Command)
        Assert.Equal("ADMIN", Islemler.KulInfo.KULKOD)
        Tip.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Uygulama, Nothing)
        Using l = CType(Tip.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Uygulama), FrmListIrsaliye)
            l.Show() : Pompala()
            Dim g = l.GridViewIrsaliyeListesi
            ' Every data row's reference number is read, and the note created before the start
            ' must be one of them.
            Assert.Contains(Ref, Enumerable.Range(0, g.DataRowCount).Select(Function(i) CInt(g.GetRowCellValue(i, "IRSFISREFNO"))))
        End Using
    End Sub
End Class
