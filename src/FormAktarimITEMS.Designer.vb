<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAktarimITEMS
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAktarimITEMS))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnSqleAktar = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnYenile = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnAyarlar = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.btnPopupTumunuIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPopupTumununIsaretiniKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Id = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Selected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NAME_ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UNITSETREF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSqleAktar, Me.btnYenile, Me.btnPopupTumunuIsaretle, Me.btnPopupTumununIsaretiniKaldir, Me.btnAyarlar})
        Me.BarManager1.MaxItemId = 5
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSqleAktar, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYenile, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAyarlar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Tools"
        '
        'btnSqleAktar
        '
        Me.btnSqleAktar.Caption = "Sql'e Aktar"
        Me.btnSqleAktar.Glyph = CType(resources.GetObject("btnSqleAktar.Glyph"), System.Drawing.Image)
        Me.btnSqleAktar.Id = 0
        Me.btnSqleAktar.Name = "btnSqleAktar"
        Me.btnSqleAktar.Size = New System.Drawing.Size(75, 0)
        '
        'btnYenile
        '
        Me.btnYenile.Caption = "Yenile"
        Me.btnYenile.Glyph = CType(resources.GetObject("btnYenile.Glyph"), System.Drawing.Image)
        Me.btnYenile.Id = 1
        Me.btnYenile.Name = "btnYenile"
        Me.btnYenile.Size = New System.Drawing.Size(75, 0)
        '
        'btnAyarlar
        '
        Me.btnAyarlar.Caption = "Ayarlar"
        Me.btnAyarlar.Glyph = CType(resources.GetObject("btnAyarlar.Glyph"), System.Drawing.Image)
        Me.btnAyarlar.Id = 4
        Me.btnAyarlar.Name = "btnAyarlar"
        Me.btnAyarlar.Size = New System.Drawing.Size(75, 0)
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(982, 78)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 703)
        Me.barDockControlBottom.Size = New System.Drawing.Size(982, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 78)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 625)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(982, 78)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 625)
        '
        'btnPopupTumunuIsaretle
        '
        Me.btnPopupTumunuIsaretle.Caption = "Tümünü İşaretle"
        Me.btnPopupTumunuIsaretle.Glyph = CType(resources.GetObject("btnPopupTumunuIsaretle.Glyph"), System.Drawing.Image)
        Me.btnPopupTumunuIsaretle.Id = 2
        Me.btnPopupTumunuIsaretle.LargeGlyph = CType(resources.GetObject("btnPopupTumunuIsaretle.LargeGlyph"), System.Drawing.Image)
        Me.btnPopupTumunuIsaretle.Name = "btnPopupTumunuIsaretle"
        '
        'btnPopupTumununIsaretiniKaldir
        '
        Me.btnPopupTumununIsaretiniKaldir.Caption = "Tümünün İşaretini Kaldır"
        Me.btnPopupTumununIsaretiniKaldir.Glyph = CType(resources.GetObject("btnPopupTumununIsaretiniKaldir.Glyph"), System.Drawing.Image)
        Me.btnPopupTumununIsaretiniKaldir.Id = 3
        Me.btnPopupTumununIsaretiniKaldir.LargeGlyph = CType(resources.GetObject("btnPopupTumununIsaretiniKaldir.LargeGlyph"), System.Drawing.Image)
        Me.btnPopupTumununIsaretiniKaldir.Name = "btnPopupTumununIsaretiniKaldir"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 78)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(982, 625)
        Me.GridControl1.TabIndex = 4
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Id, Me.Selected, Me.CODE, Me.NAME_, Me.VAT, Me.UNITSETREF})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsView.AllowHtmlDrawGroups = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'Id
        '
        Me.Id.AppearanceCell.Options.UseTextOptions = True
        Me.Id.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Id.AppearanceHeader.Options.UseTextOptions = True
        Me.Id.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Id.Caption = "Id"
        Me.Id.FieldName = "Id"
        Me.Id.Name = "Id"
        '
        'Selected
        '
        Me.Selected.AppearanceCell.Options.UseTextOptions = True
        Me.Selected.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Selected.AppearanceHeader.Options.UseTextOptions = True
        Me.Selected.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Selected.Caption = "SEÇ"
        Me.Selected.FieldName = "Selected"
        Me.Selected.MaxWidth = 50
        Me.Selected.MinWidth = 50
        Me.Selected.Name = "Selected"
        Me.Selected.Visible = True
        Me.Selected.VisibleIndex = 0
        Me.Selected.Width = 50
        '
        'CODE
        '
        Me.CODE.AppearanceCell.Options.UseTextOptions = True
        Me.CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CODE.Caption = "KOD"
        Me.CODE.FieldName = "CODE"
        Me.CODE.Name = "CODE"
        Me.CODE.Visible = True
        Me.CODE.VisibleIndex = 1
        Me.CODE.Width = 255
        '
        'NAME_
        '
        Me.NAME_.AppearanceHeader.Options.UseTextOptions = True
        Me.NAME_.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.NAME_.Caption = "AD"
        Me.NAME_.FieldName = "NAME"
        Me.NAME_.Name = "NAME_"
        Me.NAME_.Visible = True
        Me.NAME_.VisibleIndex = 2
        Me.NAME_.Width = 540
        '
        'VAT
        '
        Me.VAT.AppearanceCell.Options.UseTextOptions = True
        Me.VAT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.VAT.AppearanceHeader.Options.UseTextOptions = True
        Me.VAT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.VAT.Caption = "KDV"
        Me.VAT.FieldName = "VAT"
        Me.VAT.Name = "VAT"
        Me.VAT.Visible = True
        Me.VAT.VisibleIndex = 3
        Me.VAT.Width = 189
        '
        'UNITSETREF
        '
        Me.UNITSETREF.AppearanceCell.Options.UseTextOptions = True
        Me.UNITSETREF.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNITSETREF.AppearanceHeader.Options.UseTextOptions = True
        Me.UNITSETREF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNITSETREF.Caption = "BİRİM SETİ KODU"
        Me.UNITSETREF.FieldName = "UNITSETREF"
        Me.UNITSETREF.Name = "UNITSETREF"
        Me.UNITSETREF.Visible = True
        Me.UNITSETREF.VisibleIndex = 4
        Me.UNITSETREF.Width = 160
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPopupTumunuIsaretle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPopupTumununIsaretiniKaldir)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'FormAktarimITEMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 703)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 500)
        Me.Name = "FormAktarimITEMS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Malzeme Aktarımı"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSqleAktar As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnYenile As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Id As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Selected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents NAME_ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UNITSETREF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnPopupTumunuIsaretle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPopupTumununIsaretiniKaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnAyarlar As DevExpress.XtraBars.BarLargeButtonItem
End Class
