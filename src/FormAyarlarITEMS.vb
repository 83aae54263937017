' Shows the stored purchases and sales account codes on load, and on save checks each edited code
' against the account list read through the manager. Each code that matches is stored straight
' away, and each one that doesn't adds an error, so one setting can be saved while the other is
' rejected.
Imports DevExpress.XtraEditors
Imports SOLRETOR

Public Class FormAyarlarITEMS
    Private Sub FormAyarlarITEMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbAlimlarHesabi.Text = VELRENIAAyarlar.MalzemeAlimlarHesabi
        tbSatislarHesabi.Text = VELRENIAAyarlar.MalzemeSatislarHesabi
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        ' The account list is read once here, and both lookups below search it.
        Dim cmAlimMuhHesap As New SOLRETOR.LOGO.Managers.XXX_EMUHACCManager(Genel.Sql)
        cmAlimMuhHesap.Read()
        Dim res As New SOLRETOR.Data.ProcessResult

        'Alımlar hesabı kontrol ediyoruz
        If cmAlimMuhHesap.List.FirstOrDefault(Function(x) x.CODE = tbAlimlarHesabi.Text) Is Nothing Then
            res.AddError("[Alımlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!")
        Else
            VELRENIAAyarlar.MalzemeAlimlarHesabi = tbAlimlarHesabi.Text
        End If

        'Satışlar Hesabı kontrol ediyoruz
        If cmAlimMuhHesap.List.FirstOrDefault(Function(x) x.CODE = tbSatislarHesabi.Text) Is Nothing Then
            res.AddError("[Satışlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!")
        Else
            VELRENIAAyarlar.MalzemeSatislarHesabi = tbSatislarHesabi.Text
        End If

        ' Both failures show together, one per line.
        If Not res.Success Then
            XtraMessageBox.Show(res.JoinMessages(Environment.NewLine), "Dikkat", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            XtraMessageBox.Show("Tanımlar kaydedildi.")
        End If
    End Sub
End Class
