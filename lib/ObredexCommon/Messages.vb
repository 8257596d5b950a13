Imports System.Drawing
Imports System.Windows.Forms

Namespace Obredex.Editors
    ''' <summary>
    ''' The message boxes of the program: errors, information and OK/Cancel questions, each a
    ''' modal dialog titled with the application name.
    ''' </summary>
    Public Class Messages
        ''' <summary>
        ''' Caption of every dialog this instance opens. It is set once in the constructor, so one
        ''' instance always shows the same title.
        ''' </summary>
        Private ReadOnly Baslik As String

        Public ReadOnly Property Saved As String = "Kayıt İşlemi Başarıyla Tamamlandı ..."
        Public ReadOnly Property AskSave As String = "Kayıt İşlemini Gerçekleştirmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskAdd As String = "Ekrandaki Bilgi Kayıt Edilmemiş ..." & vbNewLine & "Yine de Devam Etmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskCancel As String = "Kaydı İptal Etmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskCloseSave As String = "Ekrandaki Bilgi Kayıt Edilmemiş ..." & vbNewLine & "Yine de Pencereyi Kapatmak İstediğinizden Emin misiniz ..."
        Public ReadOnly Property Seviye As String = "Bu Kayıt Üzerinde İşlem Yapmak İçin Seviyeniz Yeterli Değil ..."

        Public Sub New(ApplicationName As String)
            ' A null or empty application name falls back to a fixed default title, so the caption
            ' is never blank.
            Baslik = If(String.IsNullOrEmpty(ApplicationName), "LanroTia", ApplicationName)
        End Sub

        Public Sub Hata(ex As Exception)
            ' Only the exception's Message is shown, not inner exceptions or the stack trace.
            ' Passing Nothing throws a NullReferenceException here.
            Goster(ex.Message, SystemIcons.Error, False)
        End Sub

        Public Sub Hata(Mesaj As String)
            Goster(Mesaj, SystemIcons.Error, False)
        End Sub

        ''' <summary>Information; Uyari shows it as a warning.</summary>
        Public Sub Mesaj(Mesaj As String, Uyari As Boolean)
            Goster(Mesaj, If(Uyari, SystemIcons.Warning, SystemIcons.Information), False)
        End Sub

        ''' <summary>
        ''' Asks OK/Cancel and returns the user's answer. Uyari marks a risky step: warning icon and
        ''' Cancel as the default button; otherwise OK is the default.
        ''' </summary>
        Public Function Sor(Mesaj As String, Uyari As Boolean) As DialogResult
            ' Uyari is passed on as IptalVarsayilan, so the one flag picks both the warning icon
            ' and Cancel as the button that Enter presses.
            Return Goster(Mesaj, If(Uyari, SystemIcons.Warning, SystemIcons.Question), True, Uyari)
        End Function

        ''' <summary>
        ''' Builds a new modal form on each call, which the Using block disposes. A plain message
        ''' (Soru False) always reports OK. A question reports whatever the dialog returned.
        ''' </summary>
        Private Function Goster(Metin As String, Ikon As Icon, Soru As Boolean, Optional IptalVarsayilan As Boolean = False) As DialogResult
            Using frm As New Form With {.Name = "ObredexMesaj", .Text = Baslik, .FormBorderStyle = FormBorderStyle.FixedDialog,
                                        .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False,
                                        .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(420, 150)}
                Dim pic As New PictureBox With {.Image = Ikon.ToBitmap(), .Location = New Point(14, 18), .Size = New Size(32, 32)}
                ' A label created in code does not auto-size. The text wraps inside 350 by 86
                ' pixels, ending at y 100 above the buttons at y 110, and longer text is cut off.
                Dim lbl As New Label With {.Name = "lblMesaj", .Text = Metin, .Location = New Point(58, 14), .Size = New Size(350, 86)}
                Dim btnTamam As New Button With {.Name = "btnTamam", .Text = "Tamam", .DialogResult = DialogResult.OK, .Size = New Size(90, 28)}
                frm.Controls.AddRange(New Control() {pic, lbl, btnTamam})
                frm.AcceptButton = btnTamam
                ' With a single button, both Enter and Esc press it and close the box with OK.
                frm.CancelButton = btnTamam
                If Soru Then
                    Dim btnIptal As New Button With {.Name = "btnIptal", .Text = "Vazgeç", .DialogResult = DialogResult.Cancel, .Size = New Size(90, 28), .Location = New Point(318, 110)}
                    ' The two 90-pixel buttons sit side by side: OK spans 222 to 312 and Cancel
                    ' 318 to 408, inside the 420-wide client area.
                    btnTamam.Location = New Point(222, 110)
                    frm.Controls.Add(btnIptal)
                    frm.CancelButton = btnIptal
                    If IptalVarsayilan Then frm.AcceptButton = btnIptal
                    ' Initial focus goes to the same button that Enter presses.
                    frm.ActiveControl = If(IptalVarsayilan, btnIptal, btnTamam)
                Else
                    btnTamam.Location = New Point(318, 110)
                End If
                Dim sonuc = frm.ShowDialog()
                ' Closing a question with the title-bar close button gives Cancel. For a plain
                ' message every way of closing, that one included, is reported as OK.
                Return If(Soru, sonuc, DialogResult.OK)
            End Using
        End Function
    End Class
End Namespace
