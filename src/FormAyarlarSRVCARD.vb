' Shows and saves the purchase and sales account codes for service cards, accepting each only if
' it exactly matches a CODE in the account list read once through XXX_EMUHACCManager. The two
' checks run independently, and ProcessResult gathers their errors so that both problems appear
' together in one warning.
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.LOGO.Models
Imports SOLRETOR.Data
Imports SOLRETOR
Imports DevExpress.XtraEditors

Public Class FormAyarlarSRVCARD
    Private Sub FormAyarlarSRVCARD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbAlimlarHesabi.Text = VELRENIAAyarlar.HizmetAlimlarHesabi
        tbSatislarHesabi.Text = VELRENIAAyarlar.HizmetSatislarHesabi
    End Sub

    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        Dim OMUHACCManager As New XXX_EMUHACCManager(Genel.Sql)
        OMUHACCManager.Read()

        Dim islem As New ProcessResult()

        Dim o_amh = (From am As XXX_EMUHACC In OMUHACCManager.List _
            Where am.CODE = tbAlimlarHesabi.Text).FirstOrDefault()

        ' A valid sales code is still stored when the purchase code fails, because each setting is
        ' written as soon as its own check passes.
        If o_amh Is Nothing Then
            islem.AddError("[Alımlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!")
        Else
            VELRENIAAyarlar.HizmetAlimlarHesabi = tbAlimlarHesabi.Text
        End If

        Dim o_shh = (From am As XXX_EMUHACC In OMUHACCManager.List _
           Where am.CODE = tbSatislarHesabi.Text).FirstOrDefault()

        If o_shh Is Nothing Then
            islem.AddError("[Satışlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!")
        Else
            VELRENIAAyarlar.HizmetSatislarHesabi = tbSatislarHesabi.Text
        End If

        ' The warning only reports failures; any code that passed has already been saved.
        If Not islem.Success Then
            XtraMessageBox.Show(islem.JoinMessages(Environment.NewLine), "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        XtraMessageBox.Show("Tanımlar kaydedildi.")
    End Sub

End Class
