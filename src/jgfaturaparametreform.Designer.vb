<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jgfaturaparametreform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jgfaturaparametreform))
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.RadioGroup3 = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.dokizno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.fozkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.fyetkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.ambar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.isyr = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.fatisyrcek = New DevExpress.XtraEditors.CheckEdit()
        Me.fatambarcek = New DevExpress.XtraEditors.CheckEdit()
        Me.tcrislm = New DevExpress.XtraEditors.CheckEdit()
        Me.odmpln = New DevExpress.XtraEditors.CheckEdit()
        Me.satel = New DevExpress.XtraEditors.CheckEdit()
        Me.lgvarsec = New DevExpress.XtraEditors.CheckEdit()
        Me.fattakip = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.RadioGroup3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dokizno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fozkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fyetkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ambar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.isyr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fatisyrcek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fatambarcek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tcrislm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.odmpln.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.satel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lgvarsec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fattakip.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(264, 395)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(115, 33)
        Me.SimpleButton1.TabIndex = 45
        Me.SimpleButton1.TabStop = False
        Me.SimpleButton1.Text = "Tamam"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SimpleButton4.Location = New System.Drawing.Point(385, 395)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(89, 33)
        Me.SimpleButton4.TabIndex = 44
        Me.SimpleButton4.TabStop = False
        Me.SimpleButton4.Text = "Kapat"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.GroupControl4)
        Me.GroupControl2.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Controls.Add(Me.GroupControl1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(486, 112)
        Me.GroupControl2.TabIndex = 47
        Me.GroupControl2.Text = "Fatura Parametreleri"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.RadioGroup3)
        Me.GroupControl4.Location = New System.Drawing.Point(307, 24)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(173, 80)
        Me.GroupControl4.TabIndex = 2
        Me.GroupControl4.Text = "Promosyon İndirimleri"
        '
        'RadioGroup3
        '
        Me.RadioGroup3.EditValue = "2"
        Me.RadioGroup3.Location = New System.Drawing.Point(5, 24)
        Me.RadioGroup3.Name = "RadioGroup3"
        Me.RadioGroup3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Malzemelere Dağıtılacak"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Ayrı Hesapta İzlenecek")})
        Me.RadioGroup3.Size = New System.Drawing.Size(162, 49)
        Me.RadioGroup3.TabIndex = 1
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.RadioGroup2)
        Me.GroupControl3.Location = New System.Drawing.Point(156, 24)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(150, 80)
        Me.GroupControl3.TabIndex = 1
        Me.GroupControl3.Text = "Masraflar"
        '
        'RadioGroup2
        '
        Me.RadioGroup2.EditValue = "1"
        Me.RadioGroup2.Location = New System.Drawing.Point(5, 24)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Malzeme Maliyetine"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Muhasebe Hesabına")})
        Me.RadioGroup2.Size = New System.Drawing.Size(140, 49)
        Me.RadioGroup2.TabIndex = 1
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 24)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(150, 80)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "İndirimler"
        '
        'RadioGroup1
        '
        Me.RadioGroup1.EditValue = "1"
        Me.RadioGroup1.Location = New System.Drawing.Point(5, 24)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Malzeme Maliyetine"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Muhasebe Hesabına")})
        Me.RadioGroup1.Size = New System.Drawing.Size(140, 49)
        Me.RadioGroup1.TabIndex = 1
        '
        'dokizno
        '
        Me.dokizno.EditValue = ""
        Me.dokizno.Location = New System.Drawing.Point(148, 227)
        Me.dokizno.Name = "dokizno"
        Me.dokizno.Properties.MaxLength = 20
        Me.dokizno.Size = New System.Drawing.Size(161, 20)
        Me.dokizno.TabIndex = 56
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(12, 230)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(125, 13)
        Me.LabelControl12.TabIndex = 55
        Me.LabelControl12.Text = "Döküman İzleme Numarası"
        '
        'fozkod
        '
        Me.fozkod.Location = New System.Drawing.Point(148, 123)
        Me.fozkod.Name = "fozkod"
        Me.fozkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.fozkod.Properties.MaxLength = 10
        Me.fozkod.Size = New System.Drawing.Size(161, 20)
        Me.fozkod.TabIndex = 61
        Me.fozkod.TabStop = False
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(12, 126)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl20.TabIndex = 60
        Me.LabelControl20.Text = "Fatura Özel Kodu"
        '
        'fyetkod
        '
        Me.fyetkod.Location = New System.Drawing.Point(148, 149)
        Me.fyetkod.Name = "fyetkod"
        Me.fyetkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.fyetkod.Properties.MaxLength = 10
        Me.fyetkod.Size = New System.Drawing.Size(161, 20)
        Me.fyetkod.TabIndex = 63
        Me.fyetkod.TabStop = False
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(12, 152)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl28.TabIndex = 62
        Me.LabelControl28.Text = "Fatura Yetki Kodu"
        '
        'ambar
        '
        Me.ambar.Location = New System.Drawing.Point(148, 201)
        Me.ambar.Name = "ambar"
        Me.ambar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.ambar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ambar.Size = New System.Drawing.Size(161, 20)
        Me.ambar.TabIndex = 66
        Me.ambar.TabStop = False
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(12, 204)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl34.TabIndex = 67
        Me.LabelControl34.Text = "Ambar"
        '
        'isyr
        '
        Me.isyr.Location = New System.Drawing.Point(148, 175)
        Me.isyr.Name = "isyr"
        Me.isyr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.isyr.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.isyr.Size = New System.Drawing.Size(161, 20)
        Me.isyr.TabIndex = 64
        Me.isyr.TabStop = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(12, 178)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl5.TabIndex = 65
        Me.LabelControl5.Text = "İşyeri"
        '
        'fatisyrcek
        '
        Me.fatisyrcek.Location = New System.Drawing.Point(315, 175)
        Me.fatisyrcek.Name = "fatisyrcek"
        Me.fatisyrcek.Properties.Caption = "Faturadaki İşyeri Kullanılsın"
        Me.fatisyrcek.Size = New System.Drawing.Size(165, 19)
        Me.fatisyrcek.TabIndex = 68
        '
        'fatambarcek
        '
        Me.fatambarcek.Location = New System.Drawing.Point(315, 202)
        Me.fatambarcek.Name = "fatambarcek"
        Me.fatambarcek.Properties.Caption = "Faturadaki Ambarlar Kullanılsın"
        Me.fatambarcek.Size = New System.Drawing.Size(173, 19)
        Me.fatambarcek.TabIndex = 69
        '
        'tcrislm
        '
        Me.tcrislm.Location = New System.Drawing.Point(10, 302)
        Me.tcrislm.Margin = New System.Windows.Forms.Padding(0)
        Me.tcrislm.Name = "tcrislm"
        Me.tcrislm.Properties.Caption = "Faturadaki Ticari İşlem Grubunu Kullan"
        Me.tcrislm.Size = New System.Drawing.Size(220, 19)
        Me.tcrislm.TabIndex = 70
        '
        'odmpln
        '
        Me.odmpln.Location = New System.Drawing.Point(10, 321)
        Me.odmpln.Margin = New System.Windows.Forms.Padding(0)
        Me.odmpln.Name = "odmpln"
        Me.odmpln.Properties.Caption = "Faturadaki Ödeme Planlarını Kullan"
        Me.odmpln.Size = New System.Drawing.Size(220, 19)
        Me.odmpln.TabIndex = 71
        '
        'satel
        '
        Me.satel.Location = New System.Drawing.Point(10, 340)
        Me.satel.Margin = New System.Windows.Forms.Padding(0)
        Me.satel.Name = "satel"
        Me.satel.Properties.Caption = "Faturadaki Satış Elemanlarını Kullan"
        Me.satel.Size = New System.Drawing.Size(220, 19)
        Me.satel.TabIndex = 72
        '
        'lgvarsec
        '
        Me.lgvarsec.Location = New System.Drawing.Point(10, 283)
        Me.lgvarsec.Margin = New System.Windows.Forms.Padding(0)
        Me.lgvarsec.Name = "lgvarsec"
        Me.lgvarsec.Properties.Caption = "Aktarılmış Faturalar Listeden Seçilemesin"
        Me.lgvarsec.Size = New System.Drawing.Size(258, 19)
        Me.lgvarsec.TabIndex = 74
        '
        'fattakip
        '
        Me.fattakip.Location = New System.Drawing.Point(10, 264)
        Me.fattakip.Margin = New System.Windows.Forms.Padding(0)
        Me.fattakip.Name = "fattakip"
        Me.fattakip.Properties.Caption = "Aktarılanların Takibi İçin Döküman İzleme Numarasını da Kullan(E-Fatura İçin Uygu" & _
    "n)"
        Me.fattakip.Size = New System.Drawing.Size(430, 19)
        Me.fattakip.TabIndex = 75
        '
        'jgfaturaparametreform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 440)
        Me.Controls.Add(Me.fattakip)
        Me.Controls.Add(Me.lgvarsec)
        Me.Controls.Add(Me.satel)
        Me.Controls.Add(Me.odmpln)
        Me.Controls.Add(Me.tcrislm)
        Me.Controls.Add(Me.fatambarcek)
        Me.Controls.Add(Me.fatisyrcek)
        Me.Controls.Add(Me.ambar)
        Me.Controls.Add(Me.LabelControl34)
        Me.Controls.Add(Me.isyr)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.fyetkod)
        Me.Controls.Add(Me.LabelControl28)
        Me.Controls.Add(Me.fozkod)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.dokizno)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.LabelControl12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "jgfaturaparametreform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seçenekler"
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.RadioGroup3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dokizno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fozkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fyetkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ambar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.isyr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fatisyrcek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fatambarcek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tcrislm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.odmpln.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.satel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lgvarsec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fattakip.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dokizno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroup3 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents fozkod As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fyetkod As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ambar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents isyr As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fatisyrcek As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fatambarcek As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tcrislm As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents odmpln As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents satel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lgvarsec As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fattakip As DevExpress.XtraEditors.CheckEdit
End Class
