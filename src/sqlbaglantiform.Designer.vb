<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sqlbaglantiform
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
        Me.Labelservertex = New DevExpress.XtraEditors.LabelControl()
        Me.servertex = New DevExpress.XtraEditors.TextEdit()
        Me.Labeldatabasetex = New DevExpress.XtraEditors.LabelControl()
        Me.databasetex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelrstdatabasetex = New DevExpress.XtraEditors.LabelControl()
        Me.rstdatabasetex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelusertex = New DevExpress.XtraEditors.LabelControl()
        Me.usertex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelsifretex = New DevExpress.XtraEditors.LabelControl()
        Me.sifretex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelfirmatex = New DevExpress.XtraEditors.LabelControl()
        Me.firmatex = New DevExpress.XtraEditors.TextEdit()
        Me.Labeldonemtex = New DevExpress.XtraEditors.LabelControl()
        Me.donemtex = New DevExpress.XtraEditors.TextEdit()
        Me.Labeldoviztex = New DevExpress.XtraEditors.LabelControl()
        Me.doviztex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelmkarttex = New DevExpress.XtraEditors.LabelControl()
        Me.mkarttex = New DevExpress.XtraEditors.TextEdit()
        Me.kaydetbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.kapatbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Labelservertex
        '
        Me.Labelservertex.Location = New System.Drawing.Point(12, 18)
        Me.Labelservertex.Name = "Labelservertex"
        Me.Labelservertex.Size = New System.Drawing.Size(110, 13)
        Me.Labelservertex.Text = "Sql Server"
        '
        'servertex
        '
        Me.servertex.Location = New System.Drawing.Point(130, 15)
        Me.servertex.Name = "servertex"
        Me.servertex.Size = New System.Drawing.Size(220, 20)
        Me.servertex.TabIndex = 0
        '
        'Labeldatabasetex
        '
        Me.Labeldatabasetex.Location = New System.Drawing.Point(12, 46)
        Me.Labeldatabasetex.Name = "Labeldatabasetex"
        Me.Labeldatabasetex.Size = New System.Drawing.Size(110, 13)
        Me.Labeldatabasetex.Text = "Logo Veritabanı"
        '
        'databasetex
        '
        Me.databasetex.Location = New System.Drawing.Point(130, 43)
        Me.databasetex.Name = "databasetex"
        Me.databasetex.Size = New System.Drawing.Size(220, 20)
        Me.databasetex.TabIndex = 1
        '
        'Labelrstdatabasetex
        '
        Me.Labelrstdatabasetex.Location = New System.Drawing.Point(12, 74)
        Me.Labelrstdatabasetex.Name = "Labelrstdatabasetex"
        Me.Labelrstdatabasetex.Size = New System.Drawing.Size(110, 13)
        Me.Labelrstdatabasetex.Text = "Program Veritabanı"
        '
        'rstdatabasetex
        '
        Me.rstdatabasetex.Location = New System.Drawing.Point(130, 71)
        Me.rstdatabasetex.Name = "rstdatabasetex"
        Me.rstdatabasetex.Size = New System.Drawing.Size(220, 20)
        Me.rstdatabasetex.TabIndex = 2
        '
        'Labelusertex
        '
        Me.Labelusertex.Location = New System.Drawing.Point(12, 102)
        Me.Labelusertex.Name = "Labelusertex"
        Me.Labelusertex.Size = New System.Drawing.Size(110, 13)
        Me.Labelusertex.Text = "Kullanıcı"
        '
        'usertex
        '
        Me.usertex.Location = New System.Drawing.Point(130, 99)
        Me.usertex.Name = "usertex"
        Me.usertex.Size = New System.Drawing.Size(220, 20)
        Me.usertex.TabIndex = 3
        '
        'Labelsifretex
        '
        Me.Labelsifretex.Location = New System.Drawing.Point(12, 130)
        Me.Labelsifretex.Name = "Labelsifretex"
        Me.Labelsifretex.Size = New System.Drawing.Size(110, 13)
        Me.Labelsifretex.Text = "Şifre"
        '
        'sifretex
        '
        Me.sifretex.Location = New System.Drawing.Point(130, 127)
        Me.sifretex.Name = "sifretex"
        Me.sifretex.Size = New System.Drawing.Size(220, 20)
        Me.sifretex.TabIndex = 4
        Me.sifretex.Properties.PasswordChar = "*"c
        '
        'Labelfirmatex
        '
        Me.Labelfirmatex.Location = New System.Drawing.Point(12, 158)
        Me.Labelfirmatex.Name = "Labelfirmatex"
        Me.Labelfirmatex.Size = New System.Drawing.Size(110, 13)
        Me.Labelfirmatex.Text = "Firma (001-Adı)"
        '
        'firmatex
        '
        Me.firmatex.Location = New System.Drawing.Point(130, 155)
        Me.firmatex.Name = "firmatex"
        Me.firmatex.Size = New System.Drawing.Size(220, 20)
        Me.firmatex.TabIndex = 5
        '
        'Labeldonemtex
        '
        Me.Labeldonemtex.Location = New System.Drawing.Point(12, 186)
        Me.Labeldonemtex.Name = "Labeldonemtex"
        Me.Labeldonemtex.Size = New System.Drawing.Size(110, 13)
        Me.Labeldonemtex.Text = "Dönem"
        '
        'donemtex
        '
        Me.donemtex.Location = New System.Drawing.Point(130, 183)
        Me.donemtex.Name = "donemtex"
        Me.donemtex.Size = New System.Drawing.Size(220, 20)
        Me.donemtex.TabIndex = 6
        '
        'Labeldoviztex
        '
        Me.Labeldoviztex.Location = New System.Drawing.Point(12, 214)
        Me.Labeldoviztex.Name = "Labeldoviztex"
        Me.Labeldoviztex.Size = New System.Drawing.Size(110, 13)
        Me.Labeldoviztex.Text = "Döviz"
        '
        'doviztex
        '
        Me.doviztex.Location = New System.Drawing.Point(130, 211)
        Me.doviztex.Name = "doviztex"
        Me.doviztex.Size = New System.Drawing.Size(220, 20)
        Me.doviztex.TabIndex = 7
        '
        'Labelmkarttex
        '
        Me.Labelmkarttex.Location = New System.Drawing.Point(12, 242)
        Me.Labelmkarttex.Name = "Labelmkarttex"
        Me.Labelmkarttex.Size = New System.Drawing.Size(110, 13)
        Me.Labelmkarttex.Text = "Malzeme Kartı"
        '
        'mkarttex
        '
        Me.mkarttex.Location = New System.Drawing.Point(130, 239)
        Me.mkarttex.Name = "mkarttex"
        Me.mkarttex.Size = New System.Drawing.Size(220, 20)
        Me.mkarttex.TabIndex = 8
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
        'sqlbaglantiform
        '
        Me.ClientSize = New System.Drawing.Size(380, 312)
        Me.Controls.Add(Me.kaydetbuton)
        Me.Controls.Add(Me.kapatbuton)
        Me.Controls.Add(Me.servertex)
        Me.Controls.Add(Me.Labelservertex)
        Me.Controls.Add(Me.databasetex)
        Me.Controls.Add(Me.Labeldatabasetex)
        Me.Controls.Add(Me.rstdatabasetex)
        Me.Controls.Add(Me.Labelrstdatabasetex)
        Me.Controls.Add(Me.usertex)
        Me.Controls.Add(Me.Labelusertex)
        Me.Controls.Add(Me.sifretex)
        Me.Controls.Add(Me.Labelsifretex)
        Me.Controls.Add(Me.firmatex)
        Me.Controls.Add(Me.Labelfirmatex)
        Me.Controls.Add(Me.donemtex)
        Me.Controls.Add(Me.Labeldonemtex)
        Me.Controls.Add(Me.doviztex)
        Me.Controls.Add(Me.Labeldoviztex)
        Me.Controls.Add(Me.mkarttex)
        Me.Controls.Add(Me.Labelmkarttex)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "sqlbaglantiform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Veritabanı Ayarları"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Labelservertex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents servertex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labeldatabasetex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents databasetex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelrstdatabasetex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rstdatabasetex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelusertex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents usertex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelsifretex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sifretex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelfirmatex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents firmatex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labeldonemtex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents donemtex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labeldoviztex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents doviztex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelmkarttex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents mkarttex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents kaydetbuton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents kapatbuton As DevExpress.XtraEditors.SimpleButton
End Class
