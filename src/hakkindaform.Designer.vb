<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hakkindaform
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
        Me.Labelprogramtex = New DevExpress.XtraEditors.LabelControl()
        Me.programtex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelversiyontex = New DevExpress.XtraEditors.LabelControl()
        Me.versiyontex = New DevExpress.XtraEditors.TextEdit()
        Me.Labellisanstex = New DevExpress.XtraEditors.LabelControl()
        Me.lisanstex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelserinotex = New DevExpress.XtraEditors.LabelControl()
        Me.serinotex = New DevExpress.XtraEditors.TextEdit()
        Me.Labelterminaltex = New DevExpress.XtraEditors.LabelControl()
        Me.terminaltex = New DevExpress.XtraEditors.TextEdit()
        Me.kapatbuton = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Labelprogramtex
        '
        Me.Labelprogramtex.Location = New System.Drawing.Point(12, 18)
        Me.Labelprogramtex.Name = "Labelprogramtex"
        Me.Labelprogramtex.Size = New System.Drawing.Size(110, 13)
        Me.Labelprogramtex.Text = "Program"
        '
        'programtex
        '
        Me.programtex.Location = New System.Drawing.Point(130, 15)
        Me.programtex.Name = "programtex"
        Me.programtex.Size = New System.Drawing.Size(220, 20)
        Me.programtex.TabIndex = 0
        '
        'Labelversiyontex
        '
        Me.Labelversiyontex.Location = New System.Drawing.Point(12, 46)
        Me.Labelversiyontex.Name = "Labelversiyontex"
        Me.Labelversiyontex.Size = New System.Drawing.Size(110, 13)
        Me.Labelversiyontex.Text = "Versiyon"
        '
        'versiyontex
        '
        Me.versiyontex.Location = New System.Drawing.Point(130, 43)
        Me.versiyontex.Name = "versiyontex"
        Me.versiyontex.Size = New System.Drawing.Size(220, 20)
        Me.versiyontex.TabIndex = 1
        '
        'Labellisanstex
        '
        Me.Labellisanstex.Location = New System.Drawing.Point(12, 74)
        Me.Labellisanstex.Name = "Labellisanstex"
        Me.Labellisanstex.Size = New System.Drawing.Size(110, 13)
        Me.Labellisanstex.Text = "Lisans Bitiş"
        '
        'lisanstex
        '
        Me.lisanstex.Location = New System.Drawing.Point(130, 71)
        Me.lisanstex.Name = "lisanstex"
        Me.lisanstex.Size = New System.Drawing.Size(220, 20)
        Me.lisanstex.TabIndex = 2
        '
        'Labelserinotex
        '
        Me.Labelserinotex.Location = New System.Drawing.Point(12, 102)
        Me.Labelserinotex.Name = "Labelserinotex"
        Me.Labelserinotex.Size = New System.Drawing.Size(110, 13)
        Me.Labelserinotex.Text = "Seri No"
        '
        'serinotex
        '
        Me.serinotex.Location = New System.Drawing.Point(130, 99)
        Me.serinotex.Name = "serinotex"
        Me.serinotex.Size = New System.Drawing.Size(220, 20)
        Me.serinotex.TabIndex = 3
        '
        'Labelterminaltex
        '
        Me.Labelterminaltex.Location = New System.Drawing.Point(12, 130)
        Me.Labelterminaltex.Name = "Labelterminaltex"
        Me.Labelterminaltex.Size = New System.Drawing.Size(110, 13)
        Me.Labelterminaltex.Text = "Terminal Sayısı"
        '
        'terminaltex
        '
        Me.terminaltex.Location = New System.Drawing.Point(130, 127)
        Me.terminaltex.Name = "terminaltex"
        Me.terminaltex.Size = New System.Drawing.Size(220, 20)
        Me.terminaltex.TabIndex = 4
        '
        'kapatbuton
        '
        Me.kapatbuton.Location = New System.Drawing.Point(130, 160)
        Me.kapatbuton.Name = "kapatbuton"
        Me.kapatbuton.Size = New System.Drawing.Size(105, 25)
        Me.kapatbuton.TabIndex = 5
        Me.kapatbuton.Text = "Kapat"
        '
        'hakkindaform
        '
        Me.ClientSize = New System.Drawing.Size(380, 200)
        Me.Controls.Add(Me.kapatbuton)
        Me.Controls.Add(Me.programtex)
        Me.Controls.Add(Me.Labelprogramtex)
        Me.Controls.Add(Me.versiyontex)
        Me.Controls.Add(Me.Labelversiyontex)
        Me.Controls.Add(Me.lisanstex)
        Me.Controls.Add(Me.Labellisanstex)
        Me.Controls.Add(Me.serinotex)
        Me.Controls.Add(Me.Labelserinotex)
        Me.Controls.Add(Me.terminaltex)
        Me.Controls.Add(Me.Labelterminaltex)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "hakkindaform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hakkında"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Labelprogramtex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents programtex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelversiyontex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents versiyontex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labellisanstex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lisanstex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelserinotex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents serinotex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Labelterminaltex As DevExpress.XtraEditors.LabelControl
    Friend WithEvents terminaltex As DevExpress.XtraEditors.TextEdit
    Friend WithEvents kapatbuton As DevExpress.XtraEditors.SimpleButton
End Class
