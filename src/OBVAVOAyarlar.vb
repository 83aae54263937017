''' <summary>
''' Edits the kbbsettings.ini keys through OBVAVOSettings; rates are typed with comma decimals.
''' </summary>
Public Class OBVAVOAyarlar

    ''' <summary>
    ''' Fills each box from its OBVAVOSettings key when the form opens, so the form shows the
    ''' current values rather than designer defaults.
    ''' </summary>
    Private Sub OBVAVOAyarlar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbMASTER_CODE.Text = OBVAVOSettings.MASTER_CODE
        tbSTOPAJ.Text = OBVAVOSettings.STOPAJ
        tbSSDF.Text = OBVAVOSettings.SSDF
        tbBAGKUR.Text = OBVAVOSettings.BAGKUR
        tbBORSA.Text = OBVAVOSettings.BORSA
        tbKOMISYON.Text = OBVAVOSettings.KOMISYON
        tbKOMKDV.Text = OBVAVOSettings.KOMKDV
        tbEK1.Text = OBVAVOSettings.EK1
        tbEK2.Text = OBVAVOSettings.EK2
        tbEK3.Text = OBVAVOSettings.EK3
        tbEK4.Text = OBVAVOSettings.EK4
        tbEK5.Text = OBVAVOSettings.EK5
        tbUNITSET.Text = OBVAVOSettings.UNITSET
    End Sub

    ''' <summary>
    ''' Writes all thirteen boxes back exactly as typed, with no parsing or range check, so a rate
    ''' keeps whatever decimal separator the user entered. The confirmation appears only after every
    ''' assignment has run.
    ''' </summary>
    Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
        OBVAVOSettings.MASTER_CODE = tbMASTER_CODE.Text
        OBVAVOSettings.STOPAJ = tbSTOPAJ.Text
        OBVAVOSettings.SSDF = tbSSDF.Text
        OBVAVOSettings.BAGKUR = tbBAGKUR.Text
        OBVAVOSettings.BORSA = tbBORSA.Text
        OBVAVOSettings.KOMISYON = tbKOMISYON.Text
        OBVAVOSettings.KOMKDV = tbKOMKDV.Text
        OBVAVOSettings.EK1 = tbEK1.Text
        OBVAVOSettings.EK2 = tbEK2.Text
        OBVAVOSettings.EK3 = tbEK3.Text
        OBVAVOSettings.EK4 = tbEK4.Text
        OBVAVOSettings.EK5 = tbEK5.Text
        OBVAVOSettings.UNITSET = tbUNITSET.Text
        DevExpress.XtraEditors.XtraMessageBox.Show("Ayarlar kaydedildi.", "Başarılı", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
