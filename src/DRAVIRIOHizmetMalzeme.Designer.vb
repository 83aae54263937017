<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DRAVIRIOHizmetMalzeme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DRAVIRIOHizmetMalzeme))
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Selected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.TYPE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TYPE_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CODE_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.KDV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UNIT_BASE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UNIT_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UNIT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AddTaxCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.tbOzelKod = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbOzelKod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridControl1.Location = New System.Drawing.Point(0, 78)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(924, 462)
        Me.GridControl1.TabIndex = 4
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Selected, Me.TYPE, Me.TYPE_NAME, Me.CODE, Me.CODE_NAME, Me.KDV, Me.UNIT_BASE, Me.UNIT_CODE, Me.UNIT, Me.AddTaxCode})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupCount = 1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.TYPE_NAME, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'Selected
        '
        Me.Selected.AppearanceCell.Options.UseTextOptions = True
        Me.Selected.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Selected.AppearanceHeader.Options.UseTextOptions = True
        Me.Selected.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Selected.Caption = " "
        Me.Selected.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Selected.FieldName = "Selected"
        Me.Selected.Name = "Selected"
        Me.Selected.Visible = True
        Me.Selected.VisibleIndex = 0
        Me.Selected.Width = 49
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'TYPE
        '
        Me.TYPE.Caption = "TYPE"
        Me.TYPE.FieldName = "TYPE"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.Width = 186
        '
        'TYPE_NAME
        '
        Me.TYPE_NAME.AppearanceCell.Options.UseTextOptions = True
        Me.TYPE_NAME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TYPE_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.TYPE_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TYPE_NAME.Caption = "TÜR"
        Me.TYPE_NAME.FieldName = "TYPE_NAME"
        Me.TYPE_NAME.Name = "TYPE_NAME"
        Me.TYPE_NAME.OptionsColumn.AllowEdit = False
        Me.TYPE_NAME.OptionsColumn.AllowFocus = False
        Me.TYPE_NAME.Visible = True
        Me.TYPE_NAME.VisibleIndex = 1
        Me.TYPE_NAME.Width = 174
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
        Me.CODE.Width = 258
        '
        'CODE_NAME
        '
        Me.CODE_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.CODE_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CODE_NAME.Caption = "AÇIKLAMA"
        Me.CODE_NAME.FieldName = "CODE_NAME"
        Me.CODE_NAME.Name = "CODE_NAME"
        Me.CODE_NAME.Visible = True
        Me.CODE_NAME.VisibleIndex = 2
        Me.CODE_NAME.Width = 427
        '
        'KDV
        '
        Me.KDV.AppearanceCell.Options.UseTextOptions = True
        Me.KDV.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.KDV.AppearanceHeader.Options.UseTextOptions = True
        Me.KDV.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.KDV.Caption = "KDV"
        Me.KDV.FieldName = "KDV"
        Me.KDV.Name = "KDV"
        Me.KDV.Visible = True
        Me.KDV.VisibleIndex = 3
        '
        'UNIT_BASE
        '
        Me.UNIT_BASE.AppearanceCell.Options.UseTextOptions = True
        Me.UNIT_BASE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT_BASE.AppearanceHeader.Options.UseTextOptions = True
        Me.UNIT_BASE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT_BASE.Caption = "DRAVIRIO/BSS BİRİM"
        Me.UNIT_BASE.FieldName = "UNIT_BASE"
        Me.UNIT_BASE.MaxWidth = 100
        Me.UNIT_BASE.MinWidth = 100
        Me.UNIT_BASE.Name = "UNIT_BASE"
        Me.UNIT_BASE.OptionsColumn.AllowEdit = False
        Me.UNIT_BASE.OptionsColumn.AllowFocus = False
        Me.UNIT_BASE.Visible = True
        Me.UNIT_BASE.VisibleIndex = 4
        Me.UNIT_BASE.Width = 100
        '
        'UNIT_CODE
        '
        Me.UNIT_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.UNIT_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.UNIT_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT_CODE.Caption = "BİRİM KODU"
        Me.UNIT_CODE.FieldName = "UNIT_CODE"
        Me.UNIT_CODE.MaxWidth = 100
        Me.UNIT_CODE.MinWidth = 100
        Me.UNIT_CODE.Name = "UNIT_CODE"
        Me.UNIT_CODE.Visible = True
        Me.UNIT_CODE.VisibleIndex = 5
        Me.UNIT_CODE.Width = 100
        '
        'UNIT
        '
        Me.UNIT.AppearanceCell.Options.UseTextOptions = True
        Me.UNIT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT.AppearanceHeader.Options.UseTextOptions = True
        Me.UNIT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.UNIT.Caption = "BİRİM"
        Me.UNIT.FieldName = "UNIT"
        Me.UNIT.MaxWidth = 100
        Me.UNIT.MinWidth = 100
        Me.UNIT.Name = "UNIT"
        Me.UNIT.Width = 100
        '
        'AddTaxCode
        '
        Me.AddTaxCode.Caption = "EK VERGİ KODU"
        Me.AddTaxCode.FieldName = "AddTaxCode"
        Me.AddTaxCode.Name = "AddTaxCode"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarLargeButtonItem1, Me.BarLargeButtonItem2, Me.BarLargeButtonItem3, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarLargeButtonItem4, Me.BarEditItem1})
        Me.BarManager1.MaxItemId = 9
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.tbOzelKod})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem3, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem1, "", False, True, True, 100), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem4, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.Text = "Tools"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "XML Aç"
        Me.BarLargeButtonItem1.Glyph = CType(resources.GetObject("BarLargeButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem1.Id = 0
        Me.BarLargeButtonItem1.MinSize = New System.Drawing.Size(75, 0)
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Hizmetleri Kaydet"
        Me.BarLargeButtonItem2.Glyph = CType(resources.GetObject("BarLargeButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.Id = 1
        Me.BarLargeButtonItem2.MinSize = New System.Drawing.Size(75, 0)
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "Malzemeleri Kaydet"
        Me.BarLargeButtonItem3.Glyph = CType(resources.GetObject("BarLargeButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem3.Id = 2
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        '
        'BarLargeButtonItem4
        '
        Me.BarLargeButtonItem4.Caption = "Ayarlar"
        Me.BarLargeButtonItem4.Glyph = CType(resources.GetObject("BarLargeButtonItem4.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem4.Id = 7
        Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
        Me.BarLargeButtonItem4.Size = New System.Drawing.Size(75, 0)
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(924, 78)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 540)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(924, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 78)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 462)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(924, 78)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 462)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Tümünü İşaretle/Kaldır"
        Me.BarButtonItem1.Id = 3
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Tüm Hizmetleri İşaretle/Kaldır"
        Me.BarButtonItem2.Id = 5
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Tüm Malzemeleri İşaretle/Kaldır"
        Me.BarButtonItem3.Id = 6
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "Özel Kod:"
        Me.BarEditItem1.Edit = Me.tbOzelKod
        Me.BarEditItem1.Id = 8
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'tbOzelKod
        '
        Me.tbOzelKod.AllowMouseWheel = False
        Me.tbOzelKod.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.tbOzelKod.AutoHeight = False
        Me.tbOzelKod.Name = "tbOzelKod"
        '
        'DRAVIRIOHizmetMalzeme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 540)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DRAVIRIOHizmetMalzeme"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DRAVIRIO Hizmet/Malzeme Aktarımı"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbOzelKod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Selected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TYPE_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CODE_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents UNIT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem4 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents UNIT_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents UNIT_BASE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents KDV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AddTaxCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents tbOzelKod As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
