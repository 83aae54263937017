''' <summary>
''' A settings form that loads values from the "Settings" section of an INI file beside the
''' executable into its text boxes and writes them back on save. The shared key names, file path and
''' Read/Write helpers let other code use the same settings without opening the form. On load, each
''' box shows the stored value or a default. On save, the two tevkifat fields must parse as integers
''' before any key is written.
''' </summary>
Public Class DRAVIRIOAyarlar

    ''' <summary>
    ''' These are the INI key names, shared so callers can pass them to Read and Write.
    ''' </summary>
    Public Shared IscilikKodu As String = "ISCILIK_KODU"
    Public Shared ParcaKodu As String = "PARCA_KODU"
    Public Shared ISFGF As String = "ISFGF"
    Public Shared ISFGP As String = "ISFGP"
    Public Shared ISFIF As String = "ISFIF"
    Public Shared IscilikIndirimi As String = "ISCILIK_INDIRIMI"
    Public Shared ParcaIndirimi As String = "PARCA_INDIRIMI"
    Public Shared KampanyaIndirimi As String = "KAMPANYA_INDIRIMI"
    Public Shared CariSecim As String = "CARI"
    Public Shared TevkifatPay As String = "TEVKIFAT_PAY"
    Public Shared TevkifatPayda As String = "TEVKIFAT_PAYDA"
    Public Shared BelgeNo As String = "BELGE_NO"

    Public Shared FileName As String = "ISISconf.ini"
    ''' <summary>
    ''' This path is built once, when the type is first initialized, from the folder of the running
    ''' executable.
    ''' </summary>
    Public Shared FilePath As String = Application.StartupPath & "\" & FileName
    Public Shared Section As String = "Settings"

    Private Sub DRAVIRIOAyarlar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Creating an empty file means the reads below fall back to their defaults. Close releases
        ' the handle that Create opens.
        If System.IO.File.Exists(FilePath) = False Then System.IO.File.Create(FilePath).Close()

        TextEdit1.Text = INI.Read(FilePath, Section, IscilikKodu, "")
        TextEdit2.Text = INI.Read(FilePath, Section, ParcaKodu, "")
        TextEdit3.Text = INI.Read(FilePath, Section, ISFGF, "")
        TextEdit4.Text = INI.Read(FilePath, Section, ISFGP, "")
        TextEdit5.Text = INI.Read(FilePath, Section, ISFIF, "")
        TextEdit6.Text = INI.Read(FilePath, Section, IscilikIndirimi, "")
        TextEdit7.Text = INI.Read(FilePath, Section, ParcaIndirimi, "")
        TextEdit8.Text = INI.Read(FilePath, Section, KampanyaIndirimi, "")
        TextEdit9.Text = INI.Read(FilePath, Section, CariSecim, "")
        ' The tevkifat numerator and denominator default to "1", while the other keys default to
        ' an empty string.
        TextEdit10.Text = INI.Read(FilePath, Section, TevkifatPay, "1")
        TextEdit11.Text = INI.Read(FilePath, Section, TevkifatPayda, "1")

        cbBelgeNo.Checked = BelgeNoAktarilsinMi()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            ' CInt throws on text such as "abc" or an empty box, so this check blocks the whole
            ' save and no key is written.
            Dim pay As Integer = CInt(TextEdit10.Text)
            Dim payda As Integer = CInt(TextEdit11.Text)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Tevkifat oranlarını sayı olarak girmelisiniz!", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Try
            INI.Write(FilePath, Section, IscilikKodu, TextEdit1.Text)
            INI.Write(FilePath, Section, ParcaKodu, TextEdit2.Text)
            INI.Write(FilePath, Section, ISFGF, TextEdit3.Text)
            INI.Write(FilePath, Section, ISFGP, TextEdit4.Text)
            INI.Write(FilePath, Section, ISFIF, TextEdit5.Text)
            INI.Write(FilePath, Section, IscilikIndirimi, TextEdit6.Text)
            INI.Write(FilePath, Section, ParcaIndirimi, TextEdit7.Text)
            INI.Write(FilePath, Section, KampanyaIndirimi, TextEdit8.Text)
            INI.Write(FilePath, Section, CariSecim, TextEdit9.Text)
            INI.Write(FilePath, Section, TevkifatPay, TextEdit10.Text)
            INI.Write(FilePath, Section, TevkifatPayda, TextEdit11.Text)
            ' The checkbox is stored as "1" or "0", which matches the comparison in
            ' BelgeNoAktarilsinMi.
            INI.Write(FilePath, Section, BelgeNo, If(cbBelgeNo.Checked, "1", "0"))
            DevExpress.XtraEditors.XtraMessageBox.Show("Kodlar kaydedildi.", "Başarılı.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Bir hata oluştu. " & ex.Message, "Hatalı.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Function Read(ByVal param As String) As String
        ' This passes an empty default, so a missing key comes back as "".
        Return INI.Read(FilePath, Section, param, "")
    End Function

    Public Shared Function Write(ByVal param As String, ByVal value As String) As Boolean
        ' The function returns True once the write returns, and any exception from INI.Write
        ' reaches the caller.
        INI.Write(FilePath, Section, param, value)
        Return True
    End Function

    Public Shared Function BelgeNoAktarilsinMi() As Boolean
        ' Only an exact "1" gives True. A missing key falls back to "0" and gives False.
        Return INI.Read(FilePath, Section, BelgeNo, "0") = "1"
    End Function

End Class
