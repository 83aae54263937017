<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTalraRelFaturaAktarimiAyarlar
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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.tbParola = New DevExpress.XtraEditors.TextEdit()
        Me.tbKullaniciKodu = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.tbBirimSetiKoduMalzeme = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.tbBirimSetiKoduHizmet = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cbSatinalmaFaturalariniListele = New DevExpress.XtraEditors.CheckEdit()
        Me.cbEFaturalariListele = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.tbParola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbKullaniciKodu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.tbBirimSetiKoduMalzeme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.tbBirimSetiKoduHizmet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbSatinalmaFaturalariniListele.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEFaturalariListele.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.tbParola)
        Me.GroupControl1.Controls.Add(Me.tbKullaniciKodu)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(15, 16)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(360, 96)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Servis Bilgileri"
        '
        'tbParola
        '
        Me.tbParola.Location = New System.Drawing.Point(140, 64)
        Me.tbParola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbParola.Name = "tbParola"
        Me.tbParola.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbParola.Size = New System.Drawing.Size(194, 22)
        Me.tbParola.TabIndex = 3
        '
        'tbKullaniciKodu
        '
        Me.tbKullaniciKodu.Location = New System.Drawing.Point(140, 32)
        Me.tbKullaniciKodu.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbKullaniciKodu.Name = "tbKullaniciKodu"
        Me.tbKullaniciKodu.Size = New System.Drawing.Size(194, 22)
        Me.tbKullaniciKodu.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(17, 68)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Parola:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(17, 36)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Kullanıcı Kodu:"
        '
        'btnKaydet
        '
        Me.btnKaydet.Location = New System.Drawing.Point(288, 344)
        Me.btnKaydet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnKaydet.Name = "btnKaydet"
        Me.btnKaydet.Size = New System.Drawing.Size(87, 28)
        Me.btnKaydet.TabIndex = 3
        Me.btnKaydet.Text = "Kaydet"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.tbBirimSetiKoduMalzeme)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(15, 130)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(360, 70)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Malzeme Aktarımı"
        '
        'tbBirimSetiKoduMalzeme
        '
        Me.tbBirimSetiKoduMalzeme.EditValue = ""
        Me.tbBirimSetiKoduMalzeme.Location = New System.Drawing.Point(140, 32)
        Me.tbBirimSetiKoduMalzeme.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbBirimSetiKoduMalzeme.Name = "tbBirimSetiKoduMalzeme"
        Me.tbBirimSetiKoduMalzeme.Properties.Appearance.Options.UseTextOptions = True
        Me.tbBirimSetiKoduMalzeme.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbBirimSetiKoduMalzeme.Size = New System.Drawing.Size(194, 22)
        Me.tbBirimSetiKoduMalzeme.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(17, 36)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Birim Seti Kodu:"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.tbBirimSetiKoduHizmet)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Location = New System.Drawing.Point(15, 208)
        Me.GroupControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(360, 70)
        Me.GroupControl3.TabIndex = 2
        Me.GroupControl3.Text = "Hizmet Aktarımı"
        '
        'tbBirimSetiKoduHizmet
        '
        Me.tbBirimSetiKoduHizmet.EditValue = ""
        Me.tbBirimSetiKoduHizmet.Location = New System.Drawing.Point(140, 32)
        Me.tbBirimSetiKoduHizmet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbBirimSetiKoduHizmet.Name = "tbBirimSetiKoduHizmet"
        Me.tbBirimSetiKoduHizmet.Properties.Appearance.Options.UseTextOptions = True
        Me.tbBirimSetiKoduHizmet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbBirimSetiKoduHizmet.Size = New System.Drawing.Size(194, 22)
        Me.tbBirimSetiKoduHizmet.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(17, 36)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Birim Seti Kodu:"
        '
        'cbSatinalmaFaturalariniListele
        '
        Me.cbSatinalmaFaturalariniListele.Location = New System.Drawing.Point(15, 317)
        Me.cbSatinalmaFaturalariniListele.Name = "cbSatinalmaFaturalariniListele"
        Me.cbSatinalmaFaturalariniListele.Properties.Caption = "Satınalma faturalarını listele"
        Me.cbSatinalmaFaturalariniListele.Size = New System.Drawing.Size(360, 20)
        Me.cbSatinalmaFaturalariniListele.TabIndex = 4
        '
        'cbEFaturalariListele
        '
        Me.cbEFaturalariListele.Location = New System.Drawing.Point(15, 291)
        Me.cbEFaturalariListele.Name = "cbEFaturalariListele"
        Me.cbEFaturalariListele.Properties.Caption = "E-Faturaları listele"
        Me.cbEFaturalariListele.Size = New System.Drawing.Size(360, 20)
        Me.cbEFaturalariListele.TabIndex = 5
        '
        'FormTalraRelFaturaAktarimiAyarlar
        '
        Me.AcceptButton = Me.btnKaydet
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 385)
        Me.Controls.Add(Me.cbEFaturalariListele)
        Me.Controls.Add(Me.cbSatinalmaFaturalariniListele)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.btnKaydet)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormTalraRelFaturaAktarimiAyarlar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Velrenia.BOS Ayarlar"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.tbParola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbKullaniciKodu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.tbBirimSetiKoduMalzeme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.tbBirimSetiKoduHizmet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbSatinalmaFaturalariniListele.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEFaturalariListele.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbParola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbKullaniciKodu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tbBirimSetiKoduMalzeme As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tbBirimSetiKoduHizmet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbSatinalmaFaturalariniListele As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbEFaturalariListele As DevExpress.XtraEditors.CheckEdit
End Class
