' Loads the stored starting account code for current-account cards into the text box and saves it
' on click, but first requires the part before the last dot to match an existing CODE in the
' account list read through XXX_EMUHACCManager.
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.LOGO.Models
Imports DevExpress.XtraEditors

Public Class FormAyarlarCLCARD
    Private Sub FormAyarlarCLCARD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbMuhasebeKodu.Text = VELRENIAAyarlar.CariKartMuhasebeKodBaslangici
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click

        'eğer hesap kodu ana hesap kodundan başlıyorsa kontrol yap...
        If tbMuhasebeKodu.Text.IndexOf("."c) > 0 Then
            Dim OMUHACCManager As New XXX_EMUHACCManager(Genel.Sql)
            OMUHACCManager.Read()

            ' For 120.01.005 the parent code looked up is 120.01.
            Dim o_amh = (From am As XXX_EMUHACC In OMUHACCManager.List
                         Where am.CODE = tbMuhasebeKodu.Text.Substring(0, tbMuhasebeKodu.Text.LastIndexOf("."c))).FirstOrDefault()

            If o_amh Is Nothing Then
                XtraMessageBox.Show("Ana hesap kodu bulunamadı. Kontrol edip tekrar deneyiniz.", "Hata")
                Exit Sub
            End If
        End If

        VELRENIAAyarlar.CariKartMuhasebeKodBaslangici = tbMuhasebeKodu.Text
        XtraMessageBox.Show("Muhasebe kodu kaydedildi!", "Başarılı")
    End Sub
End Class
