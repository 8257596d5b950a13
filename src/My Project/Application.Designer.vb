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
        ''' "kalem" the line list, "irsaliye" an empty delivery note, "fatura" / "toplufatura" the list
        ''' in its invoicing modes, "siparis" followed by order numbers the orders -> delivery note dialog.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Dim Kelime As String = If(Me.CommandLineArgs.Count > 0, Me.CommandLineArgs(0).ToLowerInvariant(), "")
            Select Case Kelime
                Case Else
                    Me.MainForm = New Global.LanroTia.FrmIrsFisTipList()
            End Select
        End Sub
    End Class
End Namespace
