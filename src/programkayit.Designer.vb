<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class programkayit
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Labelfirmatex = New DevExpress.XtraEditors.LabelControl()
        Me.firmatex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelyetkilitex = New DevExpress.XtraEditors.LabelControl()
        Me.yetkilitex = New DevExpress.XtraEditors.TextEdit()
        Me.Labeladrestex = New DevExpress.XtraEditors.LabelControl()
        Me.adrestex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelteltex = New DevExpress.XtraEditors.LabelControl()
        Me.teltex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelemailtex = New DevExpress.XtraEditors.LabelControl()
        Me.emailtex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelverginotex = New DevExpress.XtraEditors.LabelControl()
        Me.verginotex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelvergidairetex = New DevExpress.XtraEditors.LabelControl()
        Me.vergidairetex = New DevExpress.XtraEditors.TextEdit()
        Me.Labeliltex = New DevExpress.XtraEditors.LabelControl()
        Me.iltex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelilcetex = New DevExpress.XtraEditors.LabelControl()
        Me.ilcetex = New DevExpress.XtraEditors.TextEdit()
        Me.kaydetbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.kapatbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Labelfirmatex
        '
        Me.Labelfirmatex.Location = New System.Drawing.Point(12, 18)
        Me.Labelfirmatex.Name = "Labelfirmatex"
        Me.Labelfirmatex.Size = New System.Drawing.Size(110, 13)
        Me.Labelfirmatex.Text = "Firma"
        '
        'firmatex
        '
        Me.firmatex.Location = New System.Drawing.Point(130, 15)
        Me.firmatex.Name = "firmatex"
        Me.firmatex.Size = New System.Drawing.Size(220, 20)
        Me.firmatex.TabIndex = 0
        '
        'Labelyetkilitex
        '
        Me.Labelyetkilitex.Location = New System.Drawing.Point(12, 46)
        Me.Labelyetkilitex.Name = "Labelyetkilitex"
        Me.Labelyetkilitex.Size = New System.Drawing.Size(110, 13)
        Me.Labelyetkilitex.Text = "Yetkili"
        '
        'yetkilitex
        '
        Me.yetkilitex.Location = New System.Drawing.Point(130, 43)
        Me.yetkilitex.Name = "yetkilitex"
        Me.yetkilitex.Size = New System.Drawing.Size(220, 20)
        Me.yetkilitex.TabIndex = 1
        '
        'Labeladrestex
        '
        Me.Labeladrestex.Location = New System.Drawing.Point(12, 74)
        Me.Labeladrestex.Name = "Labeladrestex"
        Me.Labeladrestex.Size = New System.Drawing.Size(110, 13)
        Me.Labeladrestex.Text = "Adres"
        '
        'adrestex
        '
        Me.adrestex.Location = New System.Drawing.Point(130, 71)
        Me.adrestex.Name = "adrestex"
        Me.adrestex.Size = New System.Drawing.Size(220, 20)
        Me.adrestex.TabIndex = 2
        '
        'Labelteltex
        '
        Me.Labelteltex.Location = New System.Drawing.Point(12, 102)
        Me.Labelteltex.Name = "Labelteltex"
        Me.Labelteltex.Size = New System.Drawing.Size(110, 13)
        Me.Labelteltex.Text = "Telefon"
        '
        'teltex
        '
        Me.teltex.Location = New System.Drawing.Point(130, 99)
        Me.teltex.Name = "teltex"
        Me.teltex.Size = New System.Drawing.Size(220, 20)
        Me.teltex.TabIndex = 3
        '
        'Labelemailtex
        '
        Me.Labelemailtex.Location = New System.Drawing.Point(12, 130)
        Me.Labelemailtex.Name = "Labelemailtex"
        Me.Labelemailtex.Size = New System.Drawing.Size(110, 13)
        Me.Labelemailtex.Text = "E-Posta"
        '
        'emailtex
        '
        Me.emailtex.Location = New System.Drawing.Point(130, 127)
        Me.emailtex.Name = "emailtex"
        Me.emailtex.Size = New System.Drawing.Size(220, 20)
        Me.emailtex.TabIndex = 4
        '
        'Labelverginotex
        '
        Me.Labelverginotex.Location = New System.Drawing.Point(12, 158)
        Me.Labelverginotex.Name = "Labelverginotex"
        Me.Labelverginotex.Size = New System.Drawing.Size(110, 13)
        Me.Labelverginotex.Text = "Vergi No"
        '
        'verginotex
        '
        Me.verginotex.Location = New System.Drawing.Point(130, 155)
        Me.verginotex.Name = "verginotex"
        Me.verginotex.Size = New System.Drawing.Size(220, 20)
        Me.verginotex.TabIndex = 5
        '
        'Labelvergidairetex
        '
        Me.Labelvergidairetex.Location = New System.Drawing.Point(12, 186)
        Me.Labelvergidairetex.Name = "Labelvergidairetex"
        Me.Labelvergidairetex.Size = New System.Drawing.Size(110, 13)
        Me.Labelvergidairetex.Text = "Vergi Dairesi"
        '
        'vergidairetex
        '
        Me.vergidairetex.Location = New System.Drawing.Point(130, 183)
        Me.vergidairetex.Name = "vergidairetex"
        Me.vergidairetex.Size = New System.Drawing.Size(220, 20)
        Me.vergidairetex.TabIndex = 6
        '
        'Labeliltex
        '
        Me.Labeliltex.Location = New System.Drawing.Point(12, 214)
        Me.Labeliltex.Name = "Labeliltex"
        Me.Labeliltex.Size = New System.Drawing.Size(110, 13)
        Me.Labeliltex.Text = "İl"
        '
        'iltex
        '
        Me.iltex.Location = New System.Drawing.Point(130, 211)
        Me.iltex.Name = "iltex"
        Me.iltex.Size = New System.Drawing.Size(220, 20)
        Me.iltex.TabIndex = 7
        '
        'Labelilcetex
        '
        Me.Labelilcetex.Location = New System.Drawing.Point(12, 242)
        Me.Labelilcetex.Name = "Labelilcetex"
        Me.Labelilcetex.Size = New System.Drawing.Size(110, 13)
        Me.Labelilcetex.Text = "İlçe"
        '
        'ilcetex
        '
        Me.ilcetex.Location = New System.Drawing.Point(130, 239)
        Me.ilcetex.Name = "ilcetex"
        Me.ilcetex.Size = New System.Drawing.Size(220, 20)
        Me.ilcetex.TabIndex = 8
        '
        'kaydetbuton
        '
        Me.kaydetbuton.Location = New System.Drawing.Point(130, 272)
        Me.kaydetbuton.Name = "kaydetbuton"
        Me.kaydetbuton.Size = New System.Drawing.Size(105, 25)
        Me.kaydetbuton.TabIndex = 9
        Me.kaydetbuton.Text = "Kaydet"
        '
        'kapatbuton
        '
        Me.kapatbuton.Location = New System.Drawing.Point(245, 272)
        Me.kapatbuton.Name = "kapatbuton"
        Me.kapatbuton.Size = New System.Drawing.Size(105, 25)
        Me.kapatbuton.TabIndex = 10
        Me.kapatbuton.Text = "Kapat"
        '
        'programkayit
        '
        Me.ClientSize = New System.Drawing.Size(380, 312)
        Me.Controls.Add(Me.kaydetbuton)
        Me.Controls.Add(Me.kapatbuton)
        Me.Controls.Add(Me.firmatex)
        Me.Controls.Add(Me.Labelfirmatex)
        Me.Controls.Add(Me.yetkilitex)
        Me.Controls.Add(Me.Labelyetkilitex)
        Me.Controls.Add(Me.adrestex)
        Me.Controls.Add(Me.Labeladrestex)
        Me.Controls.Add(Me.teltex)
        Me.Controls.Add(Me.Labelteltex)
        Me.Controls.Add(Me.emailtex)
        Me.Controls.Add(Me.Labelemailtex)
        Me.Controls.Add(Me.verginotex)
        Me.Controls.Add(Me.Labelverginotex)
        Me.Controls.Add(Me.vergidairetex)
        Me.Controls.Add(Me.Labelvergidairetex)
        Me.Controls.Add(Me.iltex)
        Me.Controls.Add(Me.Labeliltex)
        Me.Controls.Add(Me.ilcetex)
        Me.Controls.Add(Me.Labelilcetex)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "programkayit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Program Kayıt"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Labelfirmatex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents firmatex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelyetkilitex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents yetkilitex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labeladrestex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents adrestex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelteltex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teltex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelemailtex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents emailtex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelverginotex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents verginotex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelvergidairetex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents vergidairetex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labeliltex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents iltex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelilcetex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ilcetex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents kaydetbuton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents kapatbuton As DevExpress.XtraEditors.SimpleButton
End Class
