Imports DevExpress.XtraEditors

''' <summary>
''' Registration: sends the firm's details with this machine's serial to the licence web service
''' (servis). programkayityapildimi becomes 1 only when the service accepts them.
''' </summary>
Public Class programkayit
    ''' <summary>
    ''' Set to 0 on open, so closing by Kapat, a missing field or a failed call leaves it at 0.
    ''' </summary>
    Private Sub programkayit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        programkayityapildimi = 0
    End Sub

    Private Sub kaydetbuton_Click(sender As Object, e As EventArgs) Handles kaydetbuton.Click
        If firmatex.Text = "" Or verginotex.Text = "" Then
            XtraMessageBox.Show("Firma ve Vergi No Boş Bırakılamaz.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim cevap As String
        Try
            ' The arguments are positional. Besides the fixed values, the call sends the serial,
            ' today's short date in the current culture, the program name and version, the licence
            ' modules, the firm, contact, address, phone, e-mail, tax number and office, city and
            ' district from the form, and the terminal count as text.
            cevap = servis.dosyaalsql("SERVICE_PASSWORD", sqlprogramserino, "0", "0", "", Date.Now.ToShortDateString, "", programaditex, programverisyontex, lisansmodul,
                                      "", "", "", "", firmatex.Text, yetkilitex.Text, adrestex.Text, teltex.Text, "", "", emailtex.Text, "",
                                      verginotex.Text, vergidairetex.Text, iltex.Text, ilcetex.Text, "", terminalsayi.ToString())
        Catch ex As Exception
            ' Exceptions from the call, such as a failed connection, end here with the flag still
            ' 0.
            XtraMessageBox.Show("Program Kaydı Yapılamadı." & vbNewLine & ex.Message, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' An empty reply or "err" is a refusal; any other reply counts as accepted.
        If cevap = "" Or cevap = "err" Then
            XtraMessageBox.Show("Program Kaydı Yapılamadı." & vbNewLine & cevap, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        programkayityapildimi = 1
        XtraMessageBox.Show("Program Kaydı Yapıldı.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub

    Private Sub kapatbuton_Click(sender As Object, e As EventArgs) Handles kapatbuton.Click
        Me.Close()
    End Sub
End Class
