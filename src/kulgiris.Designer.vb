<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kulgiris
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
        Me.Labelkullanicitex = New DevExpress.XtraEditors.LabelControl()
        Me.kullanicitex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelsifretex = New DevExpress.XtraEditors.LabelControl()
        Me.sifretex = New DevExpress.XtraEditors.TextEdit()
        Me.girisbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.kapatbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Labelkullanicitex
        '
        Me.Labelkullanicitex.Location = New System.Drawing.Point(12, 18)
        Me.Labelkullanicitex.Name = "Labelkullanicitex"
        Me.Labelkullanicitex.Size = New System.Drawing.Size(110, 13)
        Me.Labelkullanicitex.Text = "Kullanıcı Adı"
        '
        'kullanicitex
        '
        Me.kullanicitex.Location = New System.Drawing.Point(130, 15)
        Me.kullanicitex.Name = "kullanicitex"
        Me.kullanicitex.Size = New System.Drawing.Size(220, 20)
        Me.kullanicitex.TabIndex = 0
        '
        'Labelsifretex
        '
        Me.Labelsifretex.Location = New System.Drawing.Point(12, 46)
        Me.Labelsifretex.Name = "Labelsifretex"
        Me.Labelsifretex.Size = New System.Drawing.Size(110, 13)
        Me.Labelsifretex.Text = "Şifre"
        '
        'sifretex
        '
        Me.sifretex.Location = New System.Drawing.Point(130, 43)
        Me.sifretex.Name = "sifretex"
        Me.sifretex.Size = New System.Drawing.Size(220, 20)
        Me.sifretex.TabIndex = 1
        Me.sifretex.Properties.PasswordChar = "*"c
        '
        'girisbuton
        '
        Me.girisbuton.Location = New System.Drawing.Point(130, 76)
        Me.girisbuton.Name = "girisbuton"
        Me.girisbuton.Size = New System.Drawing.Size(105, 25)
        Me.girisbuton.TabIndex = 2
        Me.girisbuton.Text = "Giriş"
        '
        'kapatbuton
        '
        Me.kapatbuton.Location = New System.Drawing.Point(245, 76)
        Me.kapatbuton.Name = "kapatbuton"
        Me.kapatbuton.Size = New System.Drawing.Size(105, 25)
        Me.kapatbuton.TabIndex = 3
        Me.kapatbuton.Text = "Kapat"
        '
        'kulgiris
        '
        Me.ClientSize = New System.Drawing.Size(380, 116)
        Me.Controls.Add(Me.girisbuton)
        Me.Controls.Add(Me.kapatbuton)
        Me.Controls.Add(Me.kullanicitex)
        Me.Controls.Add(Me.Labelkullanicitex)
        Me.Controls.Add(Me.sifretex)
        Me.Controls.Add(Me.Labelsifretex)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "kulgiris"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kullanıcı Girişi"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Labelkullanicitex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents kullanicitex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelsifretex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sifretex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents girisbuton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents kapatbuton As DevExpress.XtraEditors.SimpleButton
End Class
