<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ralvilorfaturahalariform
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ralvilorfaturahalariform))
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit2 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit3 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit4 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit5 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit6 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit7 = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit8 = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.MemoEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.MemoEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.MemoEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.MemoEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.MemoEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit1.EditValue = ""
        Me.MemoEdit1.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit1.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit1.Properties.ReadOnly = True
        Me.MemoEdit1.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit1.TabIndex = 46
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton4.Location = New System.Drawing.Point(530, 360)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(89, 33)
        Me.SimpleButton4.TabIndex = 45
        Me.SimpleButton4.TabStop = False
        Me.SimpleButton4.Text = "Kapat"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControl1.Size = New System.Drawing.Size(631, 354)
        Me.XtraTabControl1.TabIndex = 47
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.MemoEdit1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage1.Text = "Tüm Hatalar"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.MemoEdit2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.PageVisible = False
        Me.XtraTabPage2.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage2.Text = "İşyeri/Ambar"
        '
        'MemoEdit2
        '
        Me.MemoEdit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit2.EditValue = ""
        Me.MemoEdit2.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit2.Name = "MemoEdit2"
        Me.MemoEdit2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit2.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit2.Properties.ReadOnly = True
        Me.MemoEdit2.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit2.TabIndex = 47
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.MemoEdit3)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.PageVisible = False
        Me.XtraTabPage3.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage3.Text = "Cari"
        '
        'MemoEdit3
        '
        Me.MemoEdit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit3.EditValue = ""
        Me.MemoEdit3.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit3.Name = "MemoEdit3"
        Me.MemoEdit3.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit3.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit3.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit3.Properties.ReadOnly = True
        Me.MemoEdit3.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit3.TabIndex = 47
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.MemoEdit4)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.PageVisible = False
        Me.XtraTabPage4.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage4.Text = "Ödeme Planı"
        '
        'MemoEdit4
        '
        Me.MemoEdit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit4.EditValue = ""
        Me.MemoEdit4.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit4.Name = "MemoEdit4"
        Me.MemoEdit4.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit4.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit4.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit4.Properties.ReadOnly = True
        Me.MemoEdit4.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit4.TabIndex = 47
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.MemoEdit5)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.PageVisible = False
        Me.XtraTabPage5.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage5.Text = "Ticari İşlem Grubu"
        '
        'MemoEdit5
        '
        Me.MemoEdit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit5.EditValue = ""
        Me.MemoEdit5.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit5.Name = "MemoEdit5"
        Me.MemoEdit5.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit5.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit5.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit5.Properties.ReadOnly = True
        Me.MemoEdit5.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit5.TabIndex = 47
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.MemoEdit6)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.PageVisible = False
        Me.XtraTabPage6.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage6.Text = "Satış Elemanı"
        '
        'MemoEdit6
        '
        Me.MemoEdit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit6.EditValue = ""
        Me.MemoEdit6.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit6.Name = "MemoEdit6"
        Me.MemoEdit6.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit6.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit6.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit6.Properties.ReadOnly = True
        Me.MemoEdit6.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit6.TabIndex = 47
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.MemoEdit7)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.PageVisible = False
        Me.XtraTabPage7.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage7.Text = "Malzeme/Hizmet"
        '
        'MemoEdit7
        '
        Me.MemoEdit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit7.EditValue = ""
        Me.MemoEdit7.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit7.Name = "MemoEdit7"
        Me.MemoEdit7.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit7.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit7.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit7.Properties.ReadOnly = True
        Me.MemoEdit7.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit7.TabIndex = 47
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.MemoEdit8)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.PageVisible = False
        Me.XtraTabPage8.Size = New System.Drawing.Size(625, 326)
        Me.XtraTabPage8.Text = "Birim"
        '
        'MemoEdit8
        '
        Me.MemoEdit8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit8.EditValue = ""
        Me.MemoEdit8.Location = New System.Drawing.Point(0, 0)
        Me.MemoEdit8.Name = "MemoEdit8"
        Me.MemoEdit8.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.MemoEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.MemoEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.MemoEdit8.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit8.Properties.ReadOnly = True
        Me.MemoEdit8.Size = New System.Drawing.Size(625, 326)
        Me.MemoEdit8.TabIndex = 47
        '
        'ralvilorfaturahalariform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 405)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.SimpleButton4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ralvilorfaturahalariform"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hata Detayları"
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.MemoEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.MemoEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.MemoEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.MemoEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.MemoEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.MemoEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage8.ResumeLayout(False)
        CType(Me.MemoEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents MemoEdit2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit3 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit4 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit5 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit6 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit7 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents MemoEdit8 As DevExpress.XtraEditors.MemoEdit
End Class
