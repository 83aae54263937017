''' <summary>
''' Emails a subject from TextEdit1 and a description from MemoEdit1 as one message through an SMTP
''' server. SimpleButton1 checks both boxes before calling mailgonder, while Escape and
''' SimpleButton4 close the form without sending. The form closes itself only after a successful
''' send, so a failed send leaves the typed text in place for another try.
''' </summary>
Public Class oneriform
    Private Sub oneriform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub oneriform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Checks run in order and stop at the first empty box, moving focus there; text made only
        ' of spaces still passes because this is an exact comparison.
        If TextEdit1.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Konu Boş Bırakılamaz.", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            TextEdit1.Focus()
            Exit Sub
        End If
        If MemoEdit1.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Açıklama Boş Bırakılamaz.", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            MemoEdit1.Focus()
            Exit Sub
        End If
        mailgonder()
    End Sub
    Sub mailgonder()
        Try
            Using mail As New System.Net.Mail.MailMessage
                mail.Subject = "GÖRÜŞ/ÖNERİ(SOLRETOR LOGO AKTARIM)"
                mail.[To].Add("destek@vendor.example")
                mail.[To].Add("gelistirici@vendor.example")
                mail.From = New System.Net.Mail.MailAddress("destek@vendor.example")
                ' Two line breaks separate the subject from the description, so the body reads as
                ' a heading, a blank line, then the text.
                mail.Body = TextEdit1.Text & vbNewLine & vbNewLine & MemoEdit1.Text
                Using smt As New System.Net.Mail.SmtpClient("smtp.yandex.ru")
                    smt.EnableSsl = True
                    smt.Credentials = New System.Net.NetworkCredential("destek@vendor.example", "SMTP_PASSWORD")
                    ' The string is converted implicitly to the Integer that Port takes.
                    smt.Port = "587"
                    smt.Send(mail)
                End Using
            End Using
            DevExpress.XtraEditors.XtraMessageBox.Show("Gönderim Tamamlandı." & vbNewLine & "Görüş Ve Önerileriniz En Kısa Zamanda Değerlendirilecektir. Teşekkür Ederiz.", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            ' Reached only when Send returned without throwing.
            Me.Close()
        Catch
            DevExpress.XtraEditors.XtraMessageBox.Show("Gönderirken Hata Oluştu.", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.None)
        End Try
    End Sub

End Class
