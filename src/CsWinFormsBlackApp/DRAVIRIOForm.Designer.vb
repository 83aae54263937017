Namespace CsWinFormsBlackApp
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DRAVIRIOForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DRAVIRIOForm))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SELECTED = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.Modul = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EINVOICE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.HeaderTEVKIFAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.CariEslesme = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.HeaderTYPE_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderNUMBER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderDOC_NUMBER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderDATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderTIME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderARP_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderARP_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderTOTAL_DISCOUNTS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.HeaderTOTAL_VAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderTOTAL_NET = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HeaderID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TCNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VKNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LineINDEX = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineTYPE_NAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineMASTER_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineMASTER_DEF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineQUANTITY = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.LineUNIT_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LinePRICE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineDISCOUNT_RATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineTOTAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineVAT_RATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineVAT_AMOUNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineADD_TAX_RATE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OTV_UNBOUND = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineADD_TAX_AMOUNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LineTOTAL_NET = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EXIST_IN_LOGO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarLargeButtonItem2, Me.BarLargeButtonItem1, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarLargeButtonItem3, Me.BarButtonItem3})
        Me.BarManager1.MaxItemId = 15
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem3, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Tools"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "XML Aç"
        Me.BarLargeButtonItem1.Glyph = CType(resources.GetObject("BarLargeButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem1.Id = 3
        Me.BarLargeButtonItem1.MinSize = New System.Drawing.Size(75, 0)
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Kaydet"
        Me.BarLargeButtonItem2.Glyph = CType(resources.GetObject("BarLargeButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.Id = 2
        Me.BarLargeButtonItem2.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.MinSize = New System.Drawing.Size(75, 0)
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "Ayarlar"
        Me.BarLargeButtonItem3.Glyph = CType(resources.GetObject("BarLargeButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem3.Id = 13
        Me.BarLargeButtonItem3.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem3.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem3.MinSize = New System.Drawing.Size(75, 0)
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(1423, 78)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 675)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1423, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 78)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 597)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1423, 78)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 597)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Tümünü İşaretle"
        Me.BarButtonItem1.Glyph = CType(resources.GetObject("BarButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarButtonItem1.Id = 11
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "İşaretleri Kaldır"
        Me.BarButtonItem2.Glyph = CType(resources.GetObject("BarButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarButtonItem2.Id = 12
        Me.BarButtonItem2.LargeGlyph = CType(resources.GetObject("BarButtonItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Bu Türleri İşaretle"
        Me.BarButtonItem3.Glyph = CType(resources.GetObject("BarButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarButtonItem3.Id = 14
        Me.BarButtonItem3.LargeGlyph = CType(resources.GetObject("BarButtonItem3.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Columns = 4
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("QWEQWE", "qwe"), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem(), New DevExpress.XtraEditors.Controls.RadioGroupItem()})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 78)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GridControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GridControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1423, 597)
        Me.SplitContainer1.SplitterDistance = 287
        Me.SplitContainer1.TabIndex = 5
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemCheckEdit3, Me.RepositoryItemCheckEdit4, Me.RepositoryItemCheckEdit5, Me.RepositoryItemCheckEdit6})
        Me.GridControl1.Size = New System.Drawing.Size(1423, 287)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SELECTED, Me.Modul, Me.EINVOICE, Me.HeaderTEVKIFAT, Me.CariEslesme, Me.HeaderTYPE_NAME, Me.HeaderNUMBER, Me.HeaderDOC_NUMBER, Me.HeaderDATE, Me.HeaderTIME, Me.HeaderARP_CODE, Me.HeaderARP_NAME, Me.HeaderTOTAL_DISCOUNTS, Me.HeaderTOTAL_VAT, Me.HeaderTOTAL_NET, Me.HeaderID, Me.TCNO, Me.VKNO})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupCount = 1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowPartialRedrawOnScrolling = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsDetail.AllowZoomDetail = False
        Me.GridView1.OptionsDetail.EnableMasterViewMode = False
        Me.GridView1.OptionsDetail.ShowDetailTabs = False
        Me.GridView1.OptionsDetail.SmartDetailExpand = False
        Me.GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView1.OptionsFilter.AllowFilterEditor = False
        Me.GridView1.OptionsFilter.AllowFilterIncrementalSearch = False
        Me.GridView1.OptionsFilter.AllowMRUFilterList = False
        Me.GridView1.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        Me.GridView1.OptionsFilter.FilterEditorUseMenuForOperandsAndOperators = False
        Me.GridView1.OptionsFind.AllowFindPanel = False
        Me.GridView1.OptionsHint.ShowCellHints = False
        Me.GridView1.OptionsHint.ShowColumnHeaderHints = False
        Me.GridView1.OptionsHint.ShowFooterHints = False
        Me.GridView1.OptionsLayout.Columns.AddNewColumns = False
        Me.GridView1.OptionsLayout.Columns.RemoveOldColumns = False
        Me.GridView1.OptionsLayout.Columns.StoreLayout = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.GridView1.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.GridView1.OptionsMenu.ShowSplitItem = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GridView1.OptionsView.AllowHtmlDrawGroups = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.Modul, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'SELECTED
        '
        Me.SELECTED.AppearanceCell.Options.HighPriority = True
        Me.SELECTED.AppearanceCell.Options.UseTextOptions = True
        Me.SELECTED.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SELECTED.AppearanceHeader.Options.UseTextOptions = True
        Me.SELECTED.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.SELECTED.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.SELECTED.Caption = "SEÇ"
        Me.SELECTED.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.SELECTED.FieldName = "SELECTED"
        Me.SELECTED.MaxWidth = 35
        Me.SELECTED.MinWidth = 35
        Me.SELECTED.Name = "SELECTED"
        Me.SELECTED.Visible = True
        Me.SELECTED.VisibleIndex = 0
        Me.SELECTED.Width = 56
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AllowFocused = False
        Me.RepositoryItemCheckEdit1.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit1.Appearance.Options.UseBorderColor = True
        Me.RepositoryItemCheckEdit1.AutoWidth = True
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'Modul
        '
        Me.Modul.AppearanceCell.Options.UseTextOptions = True
        Me.Modul.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Modul.Caption = "Modül"
        Me.Modul.FieldName = "Modul"
        Me.Modul.MaxWidth = 100
        Me.Modul.MinWidth = 100
        Me.Modul.Name = "Modul"
        Me.Modul.OptionsColumn.AllowEdit = False
        Me.Modul.OptionsColumn.AllowFocus = False
        Me.Modul.Visible = True
        Me.Modul.VisibleIndex = 0
        Me.Modul.Width = 100
        '
        'EINVOICE
        '
        Me.EINVOICE.AppearanceCell.Options.UseTextOptions = True
        Me.EINVOICE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.EINVOICE.AppearanceHeader.Options.UseTextOptions = True
        Me.EINVOICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.EINVOICE.Caption = "E-FATURA"
        Me.EINVOICE.ColumnEdit = Me.RepositoryItemCheckEdit5
        Me.EINVOICE.FieldName = "EINVOICE"
        Me.EINVOICE.MaxWidth = 75
        Me.EINVOICE.MinWidth = 75
        Me.EINVOICE.Name = "EINVOICE"
        Me.EINVOICE.OptionsColumn.AllowEdit = False
        Me.EINVOICE.OptionsColumn.AllowFocus = False
        Me.EINVOICE.Visible = True
        Me.EINVOICE.VisibleIndex = 1
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        Me.RepositoryItemCheckEdit5.ValueChecked = "1"
        Me.RepositoryItemCheckEdit5.ValueGrayed = "0"
        Me.RepositoryItemCheckEdit5.ValueUnchecked = "0"
        '
        'HeaderTEVKIFAT
        '
        Me.HeaderTEVKIFAT.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTEVKIFAT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTEVKIFAT.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTEVKIFAT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTEVKIFAT.Caption = "Tevkifatlı Fatura"
        Me.HeaderTEVKIFAT.ColumnEdit = Me.RepositoryItemCheckEdit6
        Me.HeaderTEVKIFAT.FieldName = "TEVKIFAT"
        Me.HeaderTEVKIFAT.MaxWidth = 110
        Me.HeaderTEVKIFAT.MinWidth = 110
        Me.HeaderTEVKIFAT.Name = "HeaderTEVKIFAT"
        Me.HeaderTEVKIFAT.OptionsColumn.AllowEdit = False
        Me.HeaderTEVKIFAT.OptionsColumn.AllowFocus = False
        Me.HeaderTEVKIFAT.Visible = True
        Me.HeaderTEVKIFAT.VisibleIndex = 2
        Me.HeaderTEVKIFAT.Width = 110
        '
        'RepositoryItemCheckEdit6
        '
        Me.RepositoryItemCheckEdit6.AutoHeight = False
        Me.RepositoryItemCheckEdit6.Name = "RepositoryItemCheckEdit6"
        Me.RepositoryItemCheckEdit6.ValueGrayed = False
        '
        'CariEslesme
        '
        Me.CariEslesme.AppearanceCell.Options.UseTextOptions = True
        Me.CariEslesme.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CariEslesme.AppearanceHeader.Options.UseTextOptions = True
        Me.CariEslesme.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CariEslesme.Caption = "LOGO Cari Kartı"
        Me.CariEslesme.ColumnEdit = Me.RepositoryItemCheckEdit3
        Me.CariEslesme.FieldName = "CariEslesme"
        Me.CariEslesme.MaxWidth = 100
        Me.CariEslesme.MinWidth = 100
        Me.CariEslesme.Name = "CariEslesme"
        Me.CariEslesme.OptionsColumn.AllowEdit = False
        Me.CariEslesme.OptionsColumn.AllowFocus = False
        Me.CariEslesme.Width = 100
        '
        'RepositoryItemCheckEdit3
        '
        Me.RepositoryItemCheckEdit3.AutoHeight = False
        Me.RepositoryItemCheckEdit3.Caption = "Check"
        Me.RepositoryItemCheckEdit3.Name = "RepositoryItemCheckEdit3"
        Me.RepositoryItemCheckEdit3.ValueChecked = "VAR"
        Me.RepositoryItemCheckEdit3.ValueUnchecked = "YOK"
        '
        'HeaderTYPE_NAME
        '
        Me.HeaderTYPE_NAME.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTYPE_NAME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTYPE_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTYPE_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTYPE_NAME.Caption = "TÜR"
        Me.HeaderTYPE_NAME.FieldName = "TYPE_NAME"
        Me.HeaderTYPE_NAME.MaxWidth = 110
        Me.HeaderTYPE_NAME.MinWidth = 110
        Me.HeaderTYPE_NAME.Name = "HeaderTYPE_NAME"
        Me.HeaderTYPE_NAME.OptionsColumn.AllowEdit = False
        Me.HeaderTYPE_NAME.OptionsColumn.AllowFocus = False
        Me.HeaderTYPE_NAME.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[True]
        Me.HeaderTYPE_NAME.Width = 110
        '
        'HeaderNUMBER
        '
        Me.HeaderNUMBER.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderNUMBER.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderNUMBER.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderNUMBER.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderNUMBER.Caption = "FATURA NO"
        Me.HeaderNUMBER.FieldName = "NUMBER"
        Me.HeaderNUMBER.MaxWidth = 120
        Me.HeaderNUMBER.MinWidth = 120
        Me.HeaderNUMBER.Name = "HeaderNUMBER"
        Me.HeaderNUMBER.Visible = True
        Me.HeaderNUMBER.VisibleIndex = 3
        Me.HeaderNUMBER.Width = 120
        '
        'HeaderDOC_NUMBER
        '
        Me.HeaderDOC_NUMBER.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderDOC_NUMBER.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderDOC_NUMBER.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderDOC_NUMBER.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderDOC_NUMBER.Caption = "BELGE NO"
        Me.HeaderDOC_NUMBER.FieldName = "DOC_NUMBER"
        Me.HeaderDOC_NUMBER.MaxWidth = 100
        Me.HeaderDOC_NUMBER.MinWidth = 100
        Me.HeaderDOC_NUMBER.Name = "HeaderDOC_NUMBER"
        Me.HeaderDOC_NUMBER.Visible = True
        Me.HeaderDOC_NUMBER.VisibleIndex = 4
        Me.HeaderDOC_NUMBER.Width = 100
        '
        'HeaderDATE
        '
        Me.HeaderDATE.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderDATE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderDATE.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderDATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderDATE.Caption = "TARİH"
        Me.HeaderDATE.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.HeaderDATE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.HeaderDATE.FieldName = "DATE"
        Me.HeaderDATE.MaxWidth = 75
        Me.HeaderDATE.MinWidth = 75
        Me.HeaderDATE.Name = "HeaderDATE"
        Me.HeaderDATE.Visible = True
        Me.HeaderDATE.VisibleIndex = 5
        '
        'HeaderTIME
        '
        Me.HeaderTIME.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTIME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTIME.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTIME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTIME.Caption = "ZAMAN"
        Me.HeaderTIME.DisplayFormat.FormatString = "HH:mm"
        Me.HeaderTIME.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.HeaderTIME.FieldName = "TIME"
        Me.HeaderTIME.MaxWidth = 50
        Me.HeaderTIME.MinWidth = 50
        Me.HeaderTIME.Name = "HeaderTIME"
        Me.HeaderTIME.OptionsColumn.AllowEdit = False
        Me.HeaderTIME.OptionsColumn.AllowFocus = False
        Me.HeaderTIME.Width = 50
        '
        'HeaderARP_CODE
        '
        Me.HeaderARP_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderARP_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderARP_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderARP_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderARP_CODE.Caption = "CARİ KODU"
        Me.HeaderARP_CODE.FieldName = "ARP_CODE"
        Me.HeaderARP_CODE.MaxWidth = 100
        Me.HeaderARP_CODE.MinWidth = 100
        Me.HeaderARP_CODE.Name = "HeaderARP_CODE"
        Me.HeaderARP_CODE.OptionsColumn.AllowEdit = False
        Me.HeaderARP_CODE.OptionsColumn.AllowFocus = False
        Me.HeaderARP_CODE.Visible = True
        Me.HeaderARP_CODE.VisibleIndex = 6
        Me.HeaderARP_CODE.Width = 100
        '
        'HeaderARP_NAME
        '
        Me.HeaderARP_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderARP_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderARP_NAME.Caption = "CARİ ÜNVANI"
        Me.HeaderARP_NAME.FieldName = "ARP_NAME"
        Me.HeaderARP_NAME.MinWidth = 200
        Me.HeaderARP_NAME.Name = "HeaderARP_NAME"
        Me.HeaderARP_NAME.OptionsColumn.AllowEdit = False
        Me.HeaderARP_NAME.OptionsColumn.AllowFocus = False
        Me.HeaderARP_NAME.Visible = True
        Me.HeaderARP_NAME.VisibleIndex = 7
        Me.HeaderARP_NAME.Width = 231
        '
        'HeaderTOTAL_DISCOUNTS
        '
        Me.HeaderTOTAL_DISCOUNTS.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTOTAL_DISCOUNTS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.HeaderTOTAL_DISCOUNTS.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTOTAL_DISCOUNTS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTOTAL_DISCOUNTS.Caption = "TOPLAM İNDİRİM"
        Me.HeaderTOTAL_DISCOUNTS.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.HeaderTOTAL_DISCOUNTS.FieldName = "TOTAL_DISCOUNTS"
        Me.HeaderTOTAL_DISCOUNTS.MaxWidth = 95
        Me.HeaderTOTAL_DISCOUNTS.MinWidth = 95
        Me.HeaderTOTAL_DISCOUNTS.Name = "HeaderTOTAL_DISCOUNTS"
        Me.HeaderTOTAL_DISCOUNTS.OptionsColumn.AllowEdit = False
        Me.HeaderTOTAL_DISCOUNTS.OptionsColumn.AllowFocus = False
        Me.HeaderTOTAL_DISCOUNTS.Visible = True
        Me.HeaderTOTAL_DISCOUNTS.VisibleIndex = 8
        Me.HeaderTOTAL_DISCOUNTS.Width = 95
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'HeaderTOTAL_VAT
        '
        Me.HeaderTOTAL_VAT.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTOTAL_VAT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.HeaderTOTAL_VAT.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTOTAL_VAT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTOTAL_VAT.Caption = "TOPLAM KDV"
        Me.HeaderTOTAL_VAT.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.HeaderTOTAL_VAT.FieldName = "TOTAL_VAT"
        Me.HeaderTOTAL_VAT.MaxWidth = 75
        Me.HeaderTOTAL_VAT.MinWidth = 75
        Me.HeaderTOTAL_VAT.Name = "HeaderTOTAL_VAT"
        Me.HeaderTOTAL_VAT.OptionsColumn.AllowEdit = False
        Me.HeaderTOTAL_VAT.OptionsColumn.AllowFocus = False
        Me.HeaderTOTAL_VAT.Visible = True
        Me.HeaderTOTAL_VAT.VisibleIndex = 9
        '
        'HeaderTOTAL_NET
        '
        Me.HeaderTOTAL_NET.AppearanceCell.Options.UseTextOptions = True
        Me.HeaderTOTAL_NET.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.HeaderTOTAL_NET.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.HeaderTOTAL_NET.AppearanceHeader.Options.UseTextOptions = True
        Me.HeaderTOTAL_NET.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HeaderTOTAL_NET.Caption = "NET"
        Me.HeaderTOTAL_NET.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.HeaderTOTAL_NET.DisplayFormat.FormatString = "n2"
        Me.HeaderTOTAL_NET.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.HeaderTOTAL_NET.FieldName = "TOTAL_NET"
        Me.HeaderTOTAL_NET.MaxWidth = 75
        Me.HeaderTOTAL_NET.MinWidth = 75
        Me.HeaderTOTAL_NET.Name = "HeaderTOTAL_NET"
        Me.HeaderTOTAL_NET.OptionsColumn.AllowEdit = False
        Me.HeaderTOTAL_NET.OptionsColumn.AllowFocus = False
        Me.HeaderTOTAL_NET.Visible = True
        Me.HeaderTOTAL_NET.VisibleIndex = 10
        '
        'HeaderID
        '
        Me.HeaderID.Caption = "ID"
        Me.HeaderID.FieldName = "ID"
        Me.HeaderID.Name = "HeaderID"
        '
        'TCNO
        '
        Me.TCNO.AppearanceCell.Options.UseTextOptions = True
        Me.TCNO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TCNO.AppearanceHeader.Options.UseTextOptions = True
        Me.TCNO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TCNO.Caption = "TC NO"
        Me.TCNO.FieldName = "TCNO"
        Me.TCNO.MaxWidth = 100
        Me.TCNO.MinWidth = 100
        Me.TCNO.Name = "TCNO"
        Me.TCNO.OptionsColumn.AllowEdit = False
        Me.TCNO.OptionsColumn.AllowFocus = False
        Me.TCNO.Visible = True
        Me.TCNO.VisibleIndex = 11
        Me.TCNO.Width = 100
        '
        'VKNO
        '
        Me.VKNO.AppearanceCell.Options.UseTextOptions = True
        Me.VKNO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.VKNO.AppearanceHeader.Options.UseTextOptions = True
        Me.VKNO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.VKNO.Caption = "VK NO"
        Me.VKNO.FieldName = "VKNO"
        Me.VKNO.MaxWidth = 100
        Me.VKNO.MinWidth = 100
        Me.VKNO.Name = "VKNO"
        Me.VKNO.OptionsColumn.AllowEdit = False
        Me.VKNO.OptionsColumn.AllowFocus = False
        Me.VKNO.Visible = True
        Me.VKNO.VisibleIndex = 12
        Me.VKNO.Width = 100
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        Me.RepositoryItemCheckEdit4.ValueChecked = "1"
        Me.RepositoryItemCheckEdit4.ValueUnchecked = "0"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2, Me.RepositoryItemTextEdit2})
        Me.GridControl2.Size = New System.Drawing.Size(1423, 306)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.LineINDEX, Me.LineTYPE_NAME, Me.LineMASTER_CODE, Me.LineMASTER_DEF, Me.LineQUANTITY, Me.LineUNIT_CODE, Me.LinePRICE, Me.LineDISCOUNT_RATE, Me.LineTOTAL, Me.LineVAT_RATE, Me.LineVAT_AMOUNT, Me.LineADD_TAX_RATE, Me.OTV_UNBOUND, Me.LineADD_TAX_AMOUNT, Me.LineTOTAL_NET, Me.EXIST_IN_LOGO})
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowFixedGroups = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowPartialRedrawOnScrolling = False
        Me.GridView2.OptionsCustomization.AllowColumnResizing = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsDetail.AllowZoomDetail = False
        Me.GridView2.OptionsDetail.EnableMasterViewMode = False
        Me.GridView2.OptionsDetail.ShowDetailTabs = False
        Me.GridView2.OptionsDetail.SmartDetailExpand = False
        Me.GridView2.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView2.OptionsFilter.AllowFilterEditor = False
        Me.GridView2.OptionsFilter.AllowFilterIncrementalSearch = False
        Me.GridView2.OptionsFilter.AllowMRUFilterList = False
        Me.GridView2.OptionsFilter.AllowMultiSelectInCheckedFilterPopup = False
        Me.GridView2.OptionsFilter.FilterEditorUseMenuForOperandsAndOperators = False
        Me.GridView2.OptionsFind.AllowFindPanel = False
        Me.GridView2.OptionsHint.ShowCellHints = False
        Me.GridView2.OptionsHint.ShowColumnHeaderHints = False
        Me.GridView2.OptionsHint.ShowFooterHints = False
        Me.GridView2.OptionsLayout.Columns.AddNewColumns = False
        Me.GridView2.OptionsLayout.Columns.RemoveOldColumns = False
        Me.GridView2.OptionsLayout.Columns.StoreLayout = False
        Me.GridView2.OptionsMenu.EnableColumnMenu = False
        Me.GridView2.OptionsMenu.EnableFooterMenu = False
        Me.GridView2.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView2.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView2.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.GridView2.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.GridView2.OptionsMenu.ShowSplitItem = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GridView2.OptionsView.AllowHtmlDrawGroups = False
        Me.GridView2.OptionsView.ShowDetailButtons = False
        Me.GridView2.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'LineINDEX
        '
        Me.LineINDEX.AppearanceCell.Options.UseTextOptions = True
        Me.LineINDEX.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineINDEX.AppearanceHeader.Options.UseTextOptions = True
        Me.LineINDEX.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineINDEX.Caption = " "
        Me.LineINDEX.FieldName = "INDEX"
        Me.LineINDEX.MaxWidth = 33
        Me.LineINDEX.MinWidth = 33
        Me.LineINDEX.Name = "LineINDEX"
        Me.LineINDEX.OptionsColumn.AllowEdit = False
        Me.LineINDEX.OptionsColumn.AllowFocus = False
        Me.LineINDEX.Visible = True
        Me.LineINDEX.VisibleIndex = 0
        Me.LineINDEX.Width = 33
        '
        'LineTYPE_NAME
        '
        Me.LineTYPE_NAME.AppearanceCell.Options.UseTextOptions = True
        Me.LineTYPE_NAME.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineTYPE_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.LineTYPE_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineTYPE_NAME.Caption = "TÜR"
        Me.LineTYPE_NAME.FieldName = "TYPE_NAME"
        Me.LineTYPE_NAME.MaxWidth = 75
        Me.LineTYPE_NAME.MinWidth = 75
        Me.LineTYPE_NAME.Name = "LineTYPE_NAME"
        Me.LineTYPE_NAME.OptionsColumn.AllowEdit = False
        Me.LineTYPE_NAME.OptionsColumn.AllowFocus = False
        Me.LineTYPE_NAME.Visible = True
        Me.LineTYPE_NAME.VisibleIndex = 1
        '
        'LineMASTER_CODE
        '
        Me.LineMASTER_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.LineMASTER_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineMASTER_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.LineMASTER_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineMASTER_CODE.Caption = "KODU"
        Me.LineMASTER_CODE.FieldName = "MASTER_CODE"
        Me.LineMASTER_CODE.MaxWidth = 150
        Me.LineMASTER_CODE.MinWidth = 150
        Me.LineMASTER_CODE.Name = "LineMASTER_CODE"
        Me.LineMASTER_CODE.OptionsColumn.AllowEdit = False
        Me.LineMASTER_CODE.Visible = True
        Me.LineMASTER_CODE.VisibleIndex = 2
        Me.LineMASTER_CODE.Width = 150
        '
        'LineMASTER_DEF
        '
        Me.LineMASTER_DEF.AppearanceHeader.Options.UseTextOptions = True
        Me.LineMASTER_DEF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineMASTER_DEF.Caption = "AÇIKLAMA"
        Me.LineMASTER_DEF.FieldName = "MASTER_DEF"
        Me.LineMASTER_DEF.MinWidth = 150
        Me.LineMASTER_DEF.Name = "LineMASTER_DEF"
        Me.LineMASTER_DEF.OptionsColumn.AllowEdit = False
        Me.LineMASTER_DEF.Visible = True
        Me.LineMASTER_DEF.VisibleIndex = 3
        Me.LineMASTER_DEF.Width = 150
        '
        'LineQUANTITY
        '
        Me.LineQUANTITY.AppearanceCell.Options.UseTextOptions = True
        Me.LineQUANTITY.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LineQUANTITY.AppearanceHeader.Options.UseTextOptions = True
        Me.LineQUANTITY.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineQUANTITY.Caption = "MİKTAR"
        Me.LineQUANTITY.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineQUANTITY.FieldName = "QUANTITY"
        Me.LineQUANTITY.MaxWidth = 60
        Me.LineQUANTITY.MinWidth = 60
        Me.LineQUANTITY.Name = "LineQUANTITY"
        Me.LineQUANTITY.OptionsColumn.AllowEdit = False
        Me.LineQUANTITY.OptionsColumn.AllowFocus = False
        Me.LineQUANTITY.Visible = True
        Me.LineQUANTITY.VisibleIndex = 4
        Me.LineQUANTITY.Width = 60
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit2.Mask.UseMaskAsDisplayFormat = True
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'LineUNIT_CODE
        '
        Me.LineUNIT_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.LineUNIT_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineUNIT_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.LineUNIT_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineUNIT_CODE.Caption = "BİRİM"
        Me.LineUNIT_CODE.FieldName = "UNIT_CODE"
        Me.LineUNIT_CODE.MaxWidth = 50
        Me.LineUNIT_CODE.MinWidth = 50
        Me.LineUNIT_CODE.Name = "LineUNIT_CODE"
        Me.LineUNIT_CODE.OptionsColumn.AllowEdit = False
        Me.LineUNIT_CODE.OptionsColumn.AllowFocus = False
        Me.LineUNIT_CODE.Visible = True
        Me.LineUNIT_CODE.VisibleIndex = 5
        Me.LineUNIT_CODE.Width = 50
        '
        'LinePRICE
        '
        Me.LinePRICE.AppearanceCell.Options.UseTextOptions = True
        Me.LinePRICE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LinePRICE.AppearanceHeader.Options.UseTextOptions = True
        Me.LinePRICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LinePRICE.Caption = "BİRİM FİYAT"
        Me.LinePRICE.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LinePRICE.FieldName = "PRICE"
        Me.LinePRICE.MaxWidth = 80
        Me.LinePRICE.MinWidth = 80
        Me.LinePRICE.Name = "LinePRICE"
        Me.LinePRICE.OptionsColumn.AllowEdit = False
        Me.LinePRICE.OptionsColumn.AllowFocus = False
        Me.LinePRICE.Visible = True
        Me.LinePRICE.VisibleIndex = 6
        Me.LinePRICE.Width = 80
        '
        'LineDISCOUNT_RATE
        '
        Me.LineDISCOUNT_RATE.AppearanceCell.Options.UseTextOptions = True
        Me.LineDISCOUNT_RATE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineDISCOUNT_RATE.AppearanceHeader.Options.UseTextOptions = True
        Me.LineDISCOUNT_RATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineDISCOUNT_RATE.Caption = "%"
        Me.LineDISCOUNT_RATE.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineDISCOUNT_RATE.FieldName = "DISCOUNT_RATE"
        Me.LineDISCOUNT_RATE.MaxWidth = 75
        Me.LineDISCOUNT_RATE.MinWidth = 75
        Me.LineDISCOUNT_RATE.Name = "LineDISCOUNT_RATE"
        Me.LineDISCOUNT_RATE.OptionsColumn.AllowEdit = False
        Me.LineDISCOUNT_RATE.OptionsColumn.AllowFocus = False
        Me.LineDISCOUNT_RATE.Visible = True
        Me.LineDISCOUNT_RATE.VisibleIndex = 7
        '
        'LineTOTAL
        '
        Me.LineTOTAL.AppearanceCell.Options.UseTextOptions = True
        Me.LineTOTAL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LineTOTAL.AppearanceHeader.Options.UseTextOptions = True
        Me.LineTOTAL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineTOTAL.Caption = "TUTARI"
        Me.LineTOTAL.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineTOTAL.FieldName = "TOTAL"
        Me.LineTOTAL.MaxWidth = 75
        Me.LineTOTAL.MinWidth = 75
        Me.LineTOTAL.Name = "LineTOTAL"
        Me.LineTOTAL.OptionsColumn.AllowEdit = False
        Me.LineTOTAL.OptionsColumn.AllowFocus = False
        Me.LineTOTAL.Visible = True
        Me.LineTOTAL.VisibleIndex = 8
        '
        'LineVAT_RATE
        '
        Me.LineVAT_RATE.AppearanceCell.Options.UseTextOptions = True
        Me.LineVAT_RATE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineVAT_RATE.AppearanceHeader.Options.UseTextOptions = True
        Me.LineVAT_RATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineVAT_RATE.Caption = "KDV (%)"
        Me.LineVAT_RATE.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineVAT_RATE.FieldName = "VAT_RATE"
        Me.LineVAT_RATE.MaxWidth = 75
        Me.LineVAT_RATE.MinWidth = 75
        Me.LineVAT_RATE.Name = "LineVAT_RATE"
        Me.LineVAT_RATE.OptionsColumn.AllowEdit = False
        Me.LineVAT_RATE.OptionsColumn.AllowFocus = False
        Me.LineVAT_RATE.Visible = True
        Me.LineVAT_RATE.VisibleIndex = 9
        '
        'LineVAT_AMOUNT
        '
        Me.LineVAT_AMOUNT.AppearanceCell.Options.UseTextOptions = True
        Me.LineVAT_AMOUNT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LineVAT_AMOUNT.AppearanceHeader.Options.UseTextOptions = True
        Me.LineVAT_AMOUNT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineVAT_AMOUNT.Caption = "KDV TUTARI"
        Me.LineVAT_AMOUNT.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineVAT_AMOUNT.FieldName = "VAT_AMOUNT"
        Me.LineVAT_AMOUNT.MaxWidth = 75
        Me.LineVAT_AMOUNT.MinWidth = 75
        Me.LineVAT_AMOUNT.Name = "LineVAT_AMOUNT"
        Me.LineVAT_AMOUNT.OptionsColumn.AllowEdit = False
        Me.LineVAT_AMOUNT.OptionsColumn.AllowFocus = False
        Me.LineVAT_AMOUNT.Visible = True
        Me.LineVAT_AMOUNT.VisibleIndex = 10
        '
        'LineADD_TAX_RATE
        '
        Me.LineADD_TAX_RATE.AppearanceCell.Options.UseTextOptions = True
        Me.LineADD_TAX_RATE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineADD_TAX_RATE.AppearanceHeader.Options.UseTextOptions = True
        Me.LineADD_TAX_RATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineADD_TAX_RATE.Caption = "ÖTV (%)"
        Me.LineADD_TAX_RATE.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineADD_TAX_RATE.FieldName = "ADD_TAX_RATE"
        Me.LineADD_TAX_RATE.MaxWidth = 75
        Me.LineADD_TAX_RATE.MinWidth = 75
        Me.LineADD_TAX_RATE.Name = "LineADD_TAX_RATE"
        Me.LineADD_TAX_RATE.OptionsColumn.AllowEdit = False
        Me.LineADD_TAX_RATE.OptionsColumn.AllowFocus = False
        '
        'OTV_UNBOUND
        '
        Me.OTV_UNBOUND.AppearanceCell.Options.UseTextOptions = True
        Me.OTV_UNBOUND.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OTV_UNBOUND.AppearanceHeader.Options.UseTextOptions = True
        Me.OTV_UNBOUND.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OTV_UNBOUND.Caption = "ÖTV (%)"
        Me.OTV_UNBOUND.FieldName = "OTV_UNBOUND"
        Me.OTV_UNBOUND.MaxWidth = 75
        Me.OTV_UNBOUND.MinWidth = 75
        Me.OTV_UNBOUND.Name = "OTV_UNBOUND"
        Me.OTV_UNBOUND.OptionsColumn.AllowEdit = False
        Me.OTV_UNBOUND.UnboundExpression = "[ADD_TAX_RATE] * 100"
        Me.OTV_UNBOUND.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.OTV_UNBOUND.Visible = True
        Me.OTV_UNBOUND.VisibleIndex = 11
        '
        'LineADD_TAX_AMOUNT
        '
        Me.LineADD_TAX_AMOUNT.AppearanceCell.Options.UseTextOptions = True
        Me.LineADD_TAX_AMOUNT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineADD_TAX_AMOUNT.AppearanceHeader.Options.UseTextOptions = True
        Me.LineADD_TAX_AMOUNT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineADD_TAX_AMOUNT.Caption = "ÖTV TUTARI"
        Me.LineADD_TAX_AMOUNT.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineADD_TAX_AMOUNT.FieldName = "ADD_TAX_AMOUNT"
        Me.LineADD_TAX_AMOUNT.MaxWidth = 75
        Me.LineADD_TAX_AMOUNT.MinWidth = 75
        Me.LineADD_TAX_AMOUNT.Name = "LineADD_TAX_AMOUNT"
        Me.LineADD_TAX_AMOUNT.OptionsColumn.AllowEdit = False
        Me.LineADD_TAX_AMOUNT.OptionsColumn.AllowFocus = False
        Me.LineADD_TAX_AMOUNT.Visible = True
        Me.LineADD_TAX_AMOUNT.VisibleIndex = 12
        '
        'LineTOTAL_NET
        '
        Me.LineTOTAL_NET.AppearanceCell.Options.UseTextOptions = True
        Me.LineTOTAL_NET.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LineTOTAL_NET.AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LineTOTAL_NET.AppearanceHeader.Options.UseTextOptions = True
        Me.LineTOTAL_NET.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LineTOTAL_NET.Caption = "NET TUTAR"
        Me.LineTOTAL_NET.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.LineTOTAL_NET.FieldName = "TOTAL_NET"
        Me.LineTOTAL_NET.MaxWidth = 75
        Me.LineTOTAL_NET.MinWidth = 75
        Me.LineTOTAL_NET.Name = "LineTOTAL_NET"
        Me.LineTOTAL_NET.OptionsColumn.AllowEdit = False
        Me.LineTOTAL_NET.OptionsColumn.AllowFocus = False
        Me.LineTOTAL_NET.Visible = True
        Me.LineTOTAL_NET.VisibleIndex = 13
        '
        'EXIST_IN_LOGO
        '
        Me.EXIST_IN_LOGO.Caption = "EXIST_IN_LOGO"
        Me.EXIST_IN_LOGO.FieldName = "EXIST_IN_LOGO"
        Me.EXIST_IN_LOGO.Name = "EXIST_IN_LOGO"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AllowFocused = False
        Me.RepositoryItemCheckEdit2.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.RepositoryItemCheckEdit2.Appearance.Options.UseBorderColor = True
        Me.RepositoryItemCheckEdit2.AutoWidth = True
        Me.RepositoryItemCheckEdit2.Caption = "Check"
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        Me.RepositoryItemCheckEdit2.ValueGrayed = 0
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'DRAVIRIOForm
        '
        Me.ClientSize = New System.Drawing.Size(1423, 675)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DRAVIRIOForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DRAVIRIO to LOGO - SOLRETOR XML TRANSFER"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SELECTED As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderNUMBER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderTIME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderARP_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderDATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderARP_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderTOTAL_DISCOUNTS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderTOTAL_NET As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderTOTAL_VAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LineTYPE_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineMASTER_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineMASTER_DEF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LinePRICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineQUANTITY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineDISCOUNT_RATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineVAT_RATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineTOTAL_NET As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents HeaderID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineTOTAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderDOC_NUMBER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HeaderTYPE_NAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineUNIT_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineVAT_AMOUNT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents LineINDEX As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LineADD_TAX_RATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LineADD_TAX_AMOUNT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents Modul As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CariEslesme As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TCNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents VKNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents EXIST_IN_LOGO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EINVOICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents HeaderTEVKIFAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents OTV_UNBOUND As DevExpress.XtraGrid.Columns.GridColumn
End Class
End Namespace
