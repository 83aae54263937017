<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OBVAVOAyarlar
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMASTER_CODE = New DevExpress.XtraEditors.LabelControl()
        Me.tbMASTER_CODE = New DevExpress.XtraEditors.TextEdit()
        Me.lblSTOPAJ = New DevExpress.XtraEditors.LabelControl()
        Me.tbSTOPAJ = New DevExpress.XtraEditors.TextEdit()
        Me.lblSSDF = New DevExpress.XtraEditors.LabelControl()
        Me.tbSSDF = New DevExpress.XtraEditors.TextEdit()
        Me.lblBAGKUR = New DevExpress.XtraEditors.LabelControl()
        Me.tbBAGKUR = New DevExpress.XtraEditors.TextEdit()
        Me.lblBORSA = New DevExpress.XtraEditors.LabelControl()
        Me.tbBORSA = New DevExpress.XtraEditors.TextEdit()
        Me.lblKOMISYON = New DevExpress.XtraEditors.LabelControl()
        Me.tbKOMISYON = New DevExpress.XtraEditors.TextEdit()
        Me.lblKOMKDV = New DevExpress.XtraEditors.LabelControl()
        Me.tbKOMKDV = New DevExpress.XtraEditors.TextEdit()
        Me.lblEK1 = New DevExpress.XtraEditors.LabelControl()
        Me.tbEK1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblEK2 = New DevExpress.XtraEditors.LabelControl()
        Me.tbEK2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblEK3 = New DevExpress.XtraEditors.LabelControl()
        Me.tbEK3 = New DevExpress.XtraEditors.TextEdit()
        Me.lblEK4 = New DevExpress.XtraEditors.LabelControl()
        Me.tbEK4 = New DevExpress.XtraEditors.TextEdit()
        Me.lblEK5 = New DevExpress.XtraEditors.LabelControl()
        Me.tbEK5 = New DevExpress.XtraEditors.TextEdit()
        Me.lblUNITSET = New DevExpress.XtraEditors.LabelControl()
        Me.tbUNITSET = New DevExpress.XtraEditors.TextEdit()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.lblMASTER_CODE.Location = New System.Drawing.Point(12, 15)
        Me.lblMASTER_CODE.Name = "lblMASTER_CODE"
        Me.lblMASTER_CODE.Size = New System.Drawing.Size(100, 16)
        Me.lblMASTER_CODE.TabIndex = 0
        Me.lblMASTER_CODE.Text = "Malzeme Kodu:"
        Me.tbMASTER_CODE.Location = New System.Drawing.Point(120, 12)
        Me.tbMASTER_CODE.Name = "tbMASTER_CODE"
        Me.tbMASTER_CODE.Size = New System.Drawing.Size(160, 22)
        Me.tbMASTER_CODE.TabIndex = 1
        Me.lblSTOPAJ.Location = New System.Drawing.Point(12, 43)
        Me.lblSTOPAJ.Name = "lblSTOPAJ"
        Me.lblSTOPAJ.Size = New System.Drawing.Size(100, 16)
        Me.lblSTOPAJ.TabIndex = 2
        Me.lblSTOPAJ.Text = "Stopaj:"
        Me.tbSTOPAJ.Location = New System.Drawing.Point(120, 40)
        Me.tbSTOPAJ.Name = "tbSTOPAJ"
        Me.tbSTOPAJ.Size = New System.Drawing.Size(160, 22)
        Me.tbSTOPAJ.TabIndex = 3
        Me.lblSSDF.Location = New System.Drawing.Point(12, 71)
        Me.lblSSDF.Name = "lblSSDF"
        Me.lblSSDF.Size = New System.Drawing.Size(100, 16)
        Me.lblSSDF.TabIndex = 4
        Me.lblSSDF.Text = "SSDF:"
        Me.tbSSDF.Location = New System.Drawing.Point(120, 68)
        Me.tbSSDF.Name = "tbSSDF"
        Me.tbSSDF.Size = New System.Drawing.Size(160, 22)
        Me.tbSSDF.TabIndex = 5
        Me.lblBAGKUR.Location = New System.Drawing.Point(12, 99)
        Me.lblBAGKUR.Name = "lblBAGKUR"
        Me.lblBAGKUR.Size = New System.Drawing.Size(100, 16)
        Me.lblBAGKUR.TabIndex = 6
        Me.lblBAGKUR.Text = "Bağkur:"
        Me.tbBAGKUR.Location = New System.Drawing.Point(120, 96)
        Me.tbBAGKUR.Name = "tbBAGKUR"
        Me.tbBAGKUR.Size = New System.Drawing.Size(160, 22)
        Me.tbBAGKUR.TabIndex = 7
        Me.lblBORSA.Location = New System.Drawing.Point(12, 127)
        Me.lblBORSA.Name = "lblBORSA"
        Me.lblBORSA.Size = New System.Drawing.Size(100, 16)
        Me.lblBORSA.TabIndex = 8
        Me.lblBORSA.Text = "Borsa:"
        Me.tbBORSA.Location = New System.Drawing.Point(120, 124)
        Me.tbBORSA.Name = "tbBORSA"
        Me.tbBORSA.Size = New System.Drawing.Size(160, 22)
        Me.tbBORSA.TabIndex = 9
        Me.lblKOMISYON.Location = New System.Drawing.Point(12, 155)
        Me.lblKOMISYON.Name = "lblKOMISYON"
        Me.lblKOMISYON.Size = New System.Drawing.Size(100, 16)
        Me.lblKOMISYON.TabIndex = 10
        Me.lblKOMISYON.Text = "Komisyon:"
        Me.tbKOMISYON.Location = New System.Drawing.Point(120, 152)
        Me.tbKOMISYON.Name = "tbKOMISYON"
        Me.tbKOMISYON.Size = New System.Drawing.Size(160, 22)
        Me.tbKOMISYON.TabIndex = 11
        Me.lblKOMKDV.Location = New System.Drawing.Point(12, 183)
        Me.lblKOMKDV.Name = "lblKOMKDV"
        Me.lblKOMKDV.Size = New System.Drawing.Size(100, 16)
        Me.lblKOMKDV.TabIndex = 12
        Me.lblKOMKDV.Text = "Komisyon KDV:"
        Me.tbKOMKDV.Location = New System.Drawing.Point(120, 180)
        Me.tbKOMKDV.Name = "tbKOMKDV"
        Me.tbKOMKDV.Size = New System.Drawing.Size(160, 22)
        Me.tbKOMKDV.TabIndex = 13
        Me.lblEK1.Location = New System.Drawing.Point(12, 211)
        Me.lblEK1.Name = "lblEK1"
        Me.lblEK1.Size = New System.Drawing.Size(100, 16)
        Me.lblEK1.TabIndex = 14
        Me.lblEK1.Text = "Ek 1:"
        Me.tbEK1.Location = New System.Drawing.Point(120, 208)
        Me.tbEK1.Name = "tbEK1"
        Me.tbEK1.Size = New System.Drawing.Size(160, 22)
        Me.tbEK1.TabIndex = 15
        Me.lblEK2.Location = New System.Drawing.Point(12, 239)
        Me.lblEK2.Name = "lblEK2"
        Me.lblEK2.Size = New System.Drawing.Size(100, 16)
        Me.lblEK2.TabIndex = 16
        Me.lblEK2.Text = "Ek 2:"
        Me.tbEK2.Location = New System.Drawing.Point(120, 236)
        Me.tbEK2.Name = "tbEK2"
        Me.tbEK2.Size = New System.Drawing.Size(160, 22)
        Me.tbEK2.TabIndex = 17
        Me.lblEK3.Location = New System.Drawing.Point(12, 267)
        Me.lblEK3.Name = "lblEK3"
        Me.lblEK3.Size = New System.Drawing.Size(100, 16)
        Me.lblEK3.TabIndex = 18
        Me.lblEK3.Text = "Ek 3:"
        Me.tbEK3.Location = New System.Drawing.Point(120, 264)
        Me.tbEK3.Name = "tbEK3"
        Me.tbEK3.Size = New System.Drawing.Size(160, 22)
        Me.tbEK3.TabIndex = 19
        Me.lblEK4.Location = New System.Drawing.Point(12, 295)
        Me.lblEK4.Name = "lblEK4"
        Me.lblEK4.Size = New System.Drawing.Size(100, 16)
        Me.lblEK4.TabIndex = 20
        Me.lblEK4.Text = "Ek 4:"
        Me.tbEK4.Location = New System.Drawing.Point(120, 292)
        Me.tbEK4.Name = "tbEK4"
        Me.tbEK4.Size = New System.Drawing.Size(160, 22)
        Me.tbEK4.TabIndex = 21
        Me.lblEK5.Location = New System.Drawing.Point(12, 323)
        Me.lblEK5.Name = "lblEK5"
        Me.lblEK5.Size = New System.Drawing.Size(100, 16)
        Me.lblEK5.TabIndex = 22
        Me.lblEK5.Text = "Ek 5:"
        Me.tbEK5.Location = New System.Drawing.Point(120, 320)
        Me.tbEK5.Name = "tbEK5"
        Me.tbEK5.Size = New System.Drawing.Size(160, 22)
        Me.tbEK5.TabIndex = 23
        Me.lblUNITSET.Location = New System.Drawing.Point(12, 351)
        Me.lblUNITSET.Name = "lblUNITSET"
        Me.lblUNITSET.Size = New System.Drawing.Size(100, 16)
        Me.lblUNITSET.TabIndex = 24
        Me.lblUNITSET.Text = "Birim Kodu:"
        Me.tbUNITSET.Location = New System.Drawing.Point(120, 348)
        Me.tbUNITSET.Name = "tbUNITSET"
        Me.tbUNITSET.Size = New System.Drawing.Size(160, 22)
        Me.tbUNITSET.TabIndex = 25
        Me.btnKaydet.Location = New System.Drawing.Point(205, 384)
        Me.btnKaydet.Name = "btnKaydet"
        Me.btnKaydet.Size = New System.Drawing.Size(75, 23)
        Me.btnKaydet.TabIndex = 26
        Me.btnKaydet.Text = "Kaydet"
        '
        'OBVAVOAyarlar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 419)
        Me.Controls.Add(Me.lblMASTER_CODE)
        Me.Controls.Add(Me.tbMASTER_CODE)
        Me.Controls.Add(Me.lblSTOPAJ)
        Me.Controls.Add(Me.tbSTOPAJ)
        Me.Controls.Add(Me.lblSSDF)
        Me.Controls.Add(Me.tbSSDF)
        Me.Controls.Add(Me.lblBAGKUR)
        Me.Controls.Add(Me.tbBAGKUR)
        Me.Controls.Add(Me.lblBORSA)
        Me.Controls.Add(Me.tbBORSA)
        Me.Controls.Add(Me.lblKOMISYON)
        Me.Controls.Add(Me.tbKOMISYON)
        Me.Controls.Add(Me.lblKOMKDV)
        Me.Controls.Add(Me.tbKOMKDV)
        Me.Controls.Add(Me.lblEK1)
        Me.Controls.Add(Me.tbEK1)
        Me.Controls.Add(Me.lblEK2)
        Me.Controls.Add(Me.tbEK2)
        Me.Controls.Add(Me.lblEK3)
        Me.Controls.Add(Me.tbEK3)
        Me.Controls.Add(Me.lblEK4)
        Me.Controls.Add(Me.tbEK4)
        Me.Controls.Add(Me.lblEK5)
        Me.Controls.Add(Me.tbEK5)
        Me.Controls.Add(Me.lblUNITSET)
        Me.Controls.Add(Me.tbUNITSET)
        Me.Controls.Add(Me.btnKaydet)
        Me.Name = "OBVAVOAyarlar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kooperatif Birliği Ayarlar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMASTER_CODE As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbMASTER_CODE As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSTOPAJ As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbSTOPAJ As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSSDF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbSSDF As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBAGKUR As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbBAGKUR As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBORSA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbBORSA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKOMISYON As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbKOMISYON As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKOMKDV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbKOMKDV As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEK1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbEK1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEK2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbEK2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEK3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbEK3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEK4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbEK4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEK5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbEK5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUNITSET As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbUNITSET As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
End Class
