<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jgcarifisparametreform
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.ozkod = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.yetkod = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.isyr = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.isyrcek = New DevExpress.XtraEditors.CheckEdit()
        Me.fisoto = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.kasakod = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.hesaplar = New DevExpress.XtraEditors.MemoEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Özel Kod"
        '
        'ozkod
        '
        Me.ozkod.Location = New System.Drawing.Point(130, 12)
        Me.ozkod.Name = "ozkod"
        Me.ozkod.Size = New System.Drawing.Size(180, 20)
        Me.ozkod.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Yetki Kodu"
        '
        'yetkod
        '
        Me.yetkod.Location = New System.Drawing.Point(130, 38)
        Me.yetkod.Name = "yetkod"
        Me.yetkod.Size = New System.Drawing.Size(180, 20)
        Me.yetkod.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 67)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "İşyeri"
        '
        'isyr
        '
        Me.isyr.Location = New System.Drawing.Point(130, 64)
        Me.isyr.Name = "isyr"
        Me.isyr.Size = New System.Drawing.Size(180, 20)
        Me.isyr.TabIndex = 5
        '
        'isyrcek
        '
        Me.isyrcek.Location = New System.Drawing.Point(10, 90)
        Me.isyrcek.Name = "isyrcek"
        Me.isyrcek.Size = New System.Drawing.Size(300, 19)
        Me.isyrcek.TabIndex = 6
        Me.isyrcek.Text = "Fişteki İşyeri Kullanılsın"
        '
        'fisoto
        '
        Me.fisoto.Location = New System.Drawing.Point(10, 113)
        Me.fisoto.Name = "fisoto"
        Me.fisoto.Size = New System.Drawing.Size(300, 19)
        Me.fisoto.TabIndex = 7
        Me.fisoto.Text = "Fiş Numarasını Logo Versin"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 143)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "Kasa Kodu"
        '
        'kasakod
        '
        Me.kasakod.Location = New System.Drawing.Point(130, 140)
        Me.kasakod.Name = "kasakod"
        Me.kasakod.Size = New System.Drawing.Size(180, 20)
        Me.kasakod.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 170)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(330, 13)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Hesap Eşleştirme (her satıra bir: Dosyadaki Kod=Logo Kodu)"
        '
        'hesaplar
        '
        Me.hesaplar.Location = New System.Drawing.Point(12, 189)
        Me.hesaplar.Name = "hesaplar"
        Me.hesaplar.Size = New System.Drawing.Size(416, 150)
        Me.hesaplar.TabIndex = 11
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(232, 350)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.TabIndex = 12
        Me.SimpleButton1.Text = "Tamam"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(338, 350)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(90, 30)
        Me.SimpleButton4.TabIndex = 13
        Me.SimpleButton4.Text = "Kapat"
        '
        'jgcarifisparametreform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 392)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.ozkod)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.yetkod)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.isyr)
        Me.Controls.Add(Me.isyrcek)
        Me.Controls.Add(Me.fisoto)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.kasakod)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.hesaplar)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "jgcarifisparametreform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seçenekler"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ozkod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents yetkod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents isyr As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents isyrcek As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fisoto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents kasakod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents hesaplar As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
End Class
