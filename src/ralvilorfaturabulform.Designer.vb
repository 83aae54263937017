<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ralvilorfaturabulform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ralvilorfaturabulform))
        Me.tex = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.tarih1 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.tarih2 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.fattur = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.efat = New DevExpress.XtraEditors.CheckEdit()
        Me.fatno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.bno = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.satel = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.tex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tarih1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tarih1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tarih2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tarih2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fattur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.efat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fatno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.satel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tex
        '
        Me.tex.Location = New System.Drawing.Point(107, 177)
        Me.tex.Name = "tex"
        Me.tex.Size = New System.Drawing.Size(255, 20)
        Me.tex.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(24, 180)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl4.TabIndex = 42
        Me.LabelControl4.Text = "Cari Kod/Unvanı"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton4.Location = New System.Drawing.Point(282, 269)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(89, 33)
        Me.SimpleButton4.TabIndex = 41
        Me.SimpleButton4.TabStop = False
        Me.SimpleButton4.Text = "Kapat"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton1.Location = New System.Drawing.Point(161, 269)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(115, 33)
        Me.SimpleButton1.TabIndex = 40
        Me.SimpleButton1.TabStop = False
        Me.SimpleButton1.Text = "Tamam"
        '
        'tarih1
        '
        Me.tarih1.EditValue = Nothing
        Me.tarih1.Location = New System.Drawing.Point(107, 11)
        Me.tarih1.Name = "tarih1"
        Me.tarih1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.tarih1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tarih1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tarih1.Properties.CalendarTimeProperties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4)
        Me.tarih1.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default
        Me.tarih1.Properties.CalendarTimeProperties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.tarih1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.tarih1.Properties.ShowWeekNumbers = True
        Me.tarih1.Properties.SuppressMouseEventOnOuterMouseClick = True
        Me.tarih1.Size = New System.Drawing.Size(135, 20)
        Me.tarih1.TabIndex = 1
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(24, 14)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl6.TabIndex = 44
        Me.LabelControl6.Text = "İlk Tarih"
        '
        'tarih2
        '
        Me.tarih2.EditValue = Nothing
        Me.tarih2.Location = New System.Drawing.Point(107, 37)
        Me.tarih2.Name = "tarih2"
        Me.tarih2.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.tarih2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tarih2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tarih2.Properties.CalendarTimeProperties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4)
        Me.tarih2.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default
        Me.tarih2.Properties.CalendarTimeProperties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.tarih2.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.tarih2.Properties.ShowWeekNumbers = True
        Me.tarih2.Properties.SuppressMouseEventOnOuterMouseClick = True
        Me.tarih2.Size = New System.Drawing.Size(135, 20)
        Me.tarih2.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(24, 40)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl1.TabIndex = 46
        Me.LabelControl1.Text = "Son Tarih"
        '
        'fattur
        '
        Me.fattur.Location = New System.Drawing.Point(107, 63)
        Me.fattur.Name = "fattur"
        Me.fattur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fattur.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(1) Satınalma faturası", CType("1", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(2) Parakende satış iade faturası", CType("2", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(3) Toptan satış iade faturası", CType("3", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(4) Alınan hizmet faturası", CType("4", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(5) Alınan proforma fatura", CType("5", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(6) Satınalma iade faturası", CType("6", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(7) Parakende satış faturası", CType("7", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(8) Toptan satış faturası", CType("8", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(9) Verilen hizmet faturası", CType("9", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(10) Verilen proforma fatura", CType("10", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(12) Satınalma vade farkı faturası", CType("12", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(13) Satınalma fiyat farkı faturası", CType("13", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(14) Satış fiyat farkı faturası", CType("14", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(21) Varlık satınalma faturası", CType("21", Object), -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(26) Müstahsil makbuzu", CType("26", Object), -1)})
        Me.fattur.Size = New System.Drawing.Size(255, 20)
        Me.fattur.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(24, 66)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl2.TabIndex = 48
        Me.LabelControl2.Text = "Fatura Türü"
        '
        'efat
        '
        Me.efat.Location = New System.Drawing.Point(105, 203)
        Me.efat.Name = "efat"
        Me.efat.Properties.Caption = "E-Fatura"
        Me.efat.Size = New System.Drawing.Size(75, 19)
        Me.efat.TabIndex = 49
        Me.efat.TabStop = False
        '
        'fatno
        '
        Me.fatno.Location = New System.Drawing.Point(107, 89)
        Me.fatno.Name = "fatno"
        Me.fatno.Size = New System.Drawing.Size(135, 20)
        Me.fatno.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(24, 92)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl3.TabIndex = 51
        Me.LabelControl3.Text = "Fatura No"
        '
        'bno
        '
        Me.bno.Location = New System.Drawing.Point(107, 115)
        Me.bno.Name = "bno"
        Me.bno.Size = New System.Drawing.Size(135, 20)
        Me.bno.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(24, 118)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl5.TabIndex = 53
        Me.LabelControl5.Text = "Belge No"
        '
        'satel
        '
        Me.satel.Location = New System.Drawing.Point(107, 141)
        Me.satel.Name = "satel"
        Me.satel.Size = New System.Drawing.Size(135, 20)
        Me.satel.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(24, 144)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl7.TabIndex = 55
        Me.LabelControl7.Text = "Satış Elemanı"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton2.Location = New System.Drawing.Point(12, 269)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(115, 33)
        Me.SimpleButton2.TabIndex = 56
        Me.SimpleButton2.TabStop = False
        Me.SimpleButton2.Text = "Temizle"
        '
        'ralvilorfaturabulform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 314)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.satel)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.bno)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.fatno)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.efat)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.fattur)
        Me.Controls.Add(Me.tarih2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.tarih1)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.tex)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.SimpleButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ralvilorfaturabulform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bul"
        CType(Me.tex.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tarih1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tarih1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tarih2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tarih2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fattur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.efat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fatno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.satel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tarih1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tarih2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fattur As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents efat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents fatno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents bno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents satel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
