Namespace My
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>
        ''' The delivery note list opens by default; a first command-line word opens another screen:
        ''' "kalem" the line list, "irsaliye" a new delivery note of a type picked as the list's Yeni
        ''' picks it (the list when none is picked), "fatura" / "toplufatura" the list in its invoicing
        ''' modes, "siparis" followed by order numbers the orders -> delivery note dialog, then the list.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Dim Kelime As String = If(Me.CommandLineArgs.Count > 0, Me.CommandLineArgs(0).ToLowerInvariant(), "")
            Select Case Kelime
                Case "kalem"
                    Me.MainForm = New Global.LanroTia.FrmListIrsaliyeKalem(False)
                Case "siparis"
                    Dim Siparisler = Me.CommandLineArgs.Skip(1).Select(Function(s) CInt(s)).ToList()
                    Dim Siparis As New Global.LanroTia.FrmIrsaliyestir(Siparisler, New System.Data.SqlClient.SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString),
                                                                       Global.LanroTia.FrmIrsaliyestir.IrsModul.Siparis, ObredexCommon.Islemler.SirketName, 0)
                    If Not Siparis.IsDisposed AndAlso Siparis.DialogResult <> DialogResult.Cancel Then Siparis.ShowDialog()
                    Me.MainForm = New Global.LanroTia.FrmListIrsaliye(False, FrmListIrsaliye.Gc.Tumu)
                Case "fatura"
                    Me.MainForm = New Global.LanroTia.FrmListIrsaliye(False, FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.Fatura)
                Case "toplufatura"
                    Me.MainForm = New Global.LanroTia.FrmListIrsaliye(False, FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.TopluFatura)
                Case "irsaliye"
                    Dim FisTipListesi As New Global.LanroTia.FrmIrsFisTipList
                    If FisTipListesi.ShowDialog() = DialogResult.OK Then
                        Dim Irsaliye As New Global.LanroTia.FrmIrsaliye
                        Irsaliye.yeni_irsaliye(FisTipListesi.Result.Item(0).FisTipNo)
                        Me.MainForm = Irsaliye
                    Else
                        Me.MainForm = New Global.LanroTia.FrmListIrsaliye(False, FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.Normal)
                    End If
                Case Else
                    Me.MainForm = New Global.LanroTia.FrmListIrsaliye(False, FrmListIrsaliye.Gc.Tumu, FrmListIrsaliye.IrsFatura.Normal)
            End Select
        End Sub
    End Class
End Namespace
