Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Builds the session that the forms read, from the settings and the database.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                ObredexCommon.Islemler.Baglan(My.Settings.BaglantiCumlesi, My.Settings.SirketAdi, My.Settings.MasterAdi,
                                              My.Settings.KullaniciKodu, My.Settings.LayoutKlasoru, "LanroTia")
            Catch ex As Exception
                MessageBox.Show(ex.Message, "LanroTia", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End Try
        End Sub
    End Class
End Namespace
