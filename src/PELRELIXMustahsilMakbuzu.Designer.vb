<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PELRELIXMustahsilMakbuzu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PELRELIXMustahsilMakbuzu))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.columnAktar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.columnSira = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnARP_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnARP_DEF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnAdSoyad = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnTCNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnFirma = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnToplamaMerkezi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnKuruMadde = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnMiktar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnBirimFiyat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnBrutTutar = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnYemKesin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.columnDigerKesin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarLargeButtonItem1, Me.BarLargeButtonItem2, Me.BarLargeButtonItem3, Me.BarEditItem2, Me.BarButtonItem1, Me.BarButtonItem2})
        Me.BarManager1.MaxItemId = 8
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemTextEdit1, Me.RepositoryItemDateEdit2})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem1, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarLargeButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarEditItem2, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Tools"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "Excel Aç"
        Me.BarLargeButtonItem1.Glyph = CType(resources.GetObject("BarLargeButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem1.Id = 0
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        Me.BarLargeButtonItem1.Size = New System.Drawing.Size(100, 0)
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Ayarlar"
        Me.BarLargeButtonItem2.Glyph = CType(resources.GetObject("BarLargeButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.Id = 1
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        Me.BarLargeButtonItem2.Size = New System.Drawing.Size(100, 0)
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "XML Olarak Kaydet"
        Me.BarLargeButtonItem3.Glyph = CType(resources.GetObject("BarLargeButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem3.Id = 2
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "Aktarım Zamanı:"
        Me.BarEditItem2.Edit = Me.RepositoryItemDateEdit2
        Me.BarEditItem2.EditWidth = 120
        Me.BarEditItem2.Id = 5
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemDateEdit2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"
        Me.RepositoryItemDateEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit2.EditFormat.FormatString = "dd.MM.yyyy HH:mm"
        Me.RepositoryItemDateEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RepositoryItemDateEdit2.Mask.EditMask = "dd.MM.yyyy HH:mm"
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 653)
        Me.barDockControlBottom.Size = New System.Drawing.Size(982, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 78)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 575)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(982, 78)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 575)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Tümünü İşaretle"
        Me.BarButtonItem1.Glyph = CType(resources.GetObject("BarButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarButtonItem1.Id = 6
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Tümünün İşaretini Kaldır"
        Me.BarButtonItem2.Glyph = CType(resources.GetObject("BarButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarButtonItem2.Id = 7
        Me.BarButtonItem2.LargeGlyph = CType(resources.GetObject("BarButtonItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CellSize = New System.Drawing.Size(200, 0)
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 78)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(982, 575)
        Me.GridControl1.TabIndex = 4
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.columnAktar, Me.columnSira, Me.columnARP_CODE, Me.columnARP_DEF, Me.columnAdSoyad, Me.columnTCNo, Me.columnFirma, Me.columnToplamaMerkezi, Me.columnKuruMadde, Me.columnMiktar, Me.columnBirimFiyat, Me.columnBrutTutar, Me.columnYemKesin, Me.columnDigerKesin})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowPartialRedrawOnScrolling = False
        Me.GridView1.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView1.OptionsBehavior.ImmediateUpdateRowPosition = False
        Me.GridView1.OptionsBehavior.KeepFocusedRowOnUpdate = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'columnAktar
        '
        Me.columnAktar.AppearanceCell.Options.UseTextOptions = True
        Me.columnAktar.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnAktar.AppearanceHeader.Options.UseTextOptions = True
        Me.columnAktar.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnAktar.Caption = "SEÇ"
        Me.columnAktar.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.columnAktar.FieldName = "Aktar"
        Me.columnAktar.Name = "columnAktar"
        Me.columnAktar.Visible = True
        Me.columnAktar.VisibleIndex = 0
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.ValueGrayed = CType(False, Object)
        '
        'columnSira
        '
        Me.columnSira.AppearanceCell.Options.UseTextOptions = True
        Me.columnSira.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnSira.AppearanceHeader.Options.UseTextOptions = True
        Me.columnSira.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnSira.Caption = "SIRA"
        Me.columnSira.FieldName = "Sira"
        Me.columnSira.Name = "columnSira"
        Me.columnSira.OptionsColumn.AllowEdit = False
        Me.columnSira.OptionsColumn.AllowFocus = False
        Me.columnSira.Visible = True
        Me.columnSira.VisibleIndex = 1
        '
        'columnARP_CODE
        '
        Me.columnARP_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.columnARP_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnARP_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.columnARP_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnARP_CODE.Caption = "LOGO CARİ KOD"
        Me.columnARP_CODE.FieldName = "ARP_CODE"
        Me.columnARP_CODE.Name = "columnARP_CODE"
        Me.columnARP_CODE.OptionsColumn.AllowEdit = False
        Me.columnARP_CODE.OptionsColumn.AllowFocus = False
        Me.columnARP_CODE.Visible = True
        Me.columnARP_CODE.VisibleIndex = 2
        '
        'columnARP_DEF
        '
        Me.columnARP_DEF.AppearanceHeader.Options.UseTextOptions = True
        Me.columnARP_DEF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnARP_DEF.Caption = "LOGO CARİ AÇIKLAMA"
        Me.columnARP_DEF.FieldName = "ARP_DEF"
        Me.columnARP_DEF.Name = "columnARP_DEF"
        Me.columnARP_DEF.OptionsColumn.AllowEdit = False
        Me.columnARP_DEF.OptionsColumn.AllowFocus = False
        Me.columnARP_DEF.Visible = True
        Me.columnARP_DEF.VisibleIndex = 3
        '
        'columnAdSoyad
        '
        Me.columnAdSoyad.AppearanceHeader.Options.UseTextOptions = True
        Me.columnAdSoyad.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnAdSoyad.Caption = "AD SOYAD"
        Me.columnAdSoyad.FieldName = "AdSoyad"
        Me.columnAdSoyad.Name = "columnAdSoyad"
        Me.columnAdSoyad.OptionsColumn.AllowEdit = False
        Me.columnAdSoyad.OptionsColumn.AllowFocus = False
        Me.columnAdSoyad.Visible = True
        Me.columnAdSoyad.VisibleIndex = 4
        '
        'columnTCNo
        '
        Me.columnTCNo.AppearanceCell.Options.UseTextOptions = True
        Me.columnTCNo.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnTCNo.AppearanceHeader.Options.UseTextOptions = True
        Me.columnTCNo.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnTCNo.Caption = "TC"
        Me.columnTCNo.FieldName = "TCNo"
        Me.columnTCNo.Name = "columnTCNo"
        Me.columnTCNo.OptionsColumn.AllowEdit = False
        Me.columnTCNo.OptionsColumn.AllowFocus = False
        Me.columnTCNo.Visible = True
        Me.columnTCNo.VisibleIndex = 5
        '
        'columnFirma
        '
        Me.columnFirma.AppearanceHeader.Options.UseTextOptions = True
        Me.columnFirma.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnFirma.Caption = "FİRMA"
        Me.columnFirma.FieldName = "Firma"
        Me.columnFirma.Name = "columnFirma"
        Me.columnFirma.OptionsColumn.AllowEdit = False
        Me.columnFirma.OptionsColumn.AllowFocus = False
        Me.columnFirma.Visible = True
        Me.columnFirma.VisibleIndex = 6
        '
        'columnToplamaMerkezi
        '
        Me.columnToplamaMerkezi.AppearanceHeader.Options.UseTextOptions = True
        Me.columnToplamaMerkezi.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnToplamaMerkezi.Caption = "TOPLAMA MERKEZİ"
        Me.columnToplamaMerkezi.FieldName = "ToplamaMerkezi"
        Me.columnToplamaMerkezi.Name = "columnToplamaMerkezi"
        Me.columnToplamaMerkezi.OptionsColumn.AllowEdit = False
        Me.columnToplamaMerkezi.OptionsColumn.AllowFocus = False
        Me.columnToplamaMerkezi.Visible = True
        Me.columnToplamaMerkezi.VisibleIndex = 7
        '
        'columnKuruMadde
        '
        Me.columnKuruMadde.AppearanceCell.Options.UseTextOptions = True
        Me.columnKuruMadde.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnKuruMadde.AppearanceHeader.Options.UseTextOptions = True
        Me.columnKuruMadde.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnKuruMadde.Caption = "KURU MADDE"
        Me.columnKuruMadde.FieldName = "KuruMadde"
        Me.columnKuruMadde.Name = "columnKuruMadde"
        Me.columnKuruMadde.OptionsColumn.AllowEdit = False
        Me.columnKuruMadde.OptionsColumn.AllowFocus = False
        Me.columnKuruMadde.Visible = True
        Me.columnKuruMadde.VisibleIndex = 8
        '
        'columnMiktar
        '
        Me.columnMiktar.AppearanceCell.Options.UseTextOptions = True
        Me.columnMiktar.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnMiktar.AppearanceHeader.Options.UseTextOptions = True
        Me.columnMiktar.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnMiktar.Caption = "MİKTAR"
        Me.columnMiktar.FieldName = "Miktar"
        Me.columnMiktar.Name = "columnMiktar"
        Me.columnMiktar.OptionsColumn.AllowEdit = False
        Me.columnMiktar.OptionsColumn.AllowFocus = False
        Me.columnMiktar.Visible = True
        Me.columnMiktar.VisibleIndex = 9
        '
        'columnBirimFiyat
        '
        Me.columnBirimFiyat.AppearanceCell.Options.UseTextOptions = True
        Me.columnBirimFiyat.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnBirimFiyat.AppearanceHeader.Options.UseTextOptions = True
        Me.columnBirimFiyat.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnBirimFiyat.Caption = "BİRİM FİYAT"
        Me.columnBirimFiyat.FieldName = "BirimFiyat"
        Me.columnBirimFiyat.Name = "columnBirimFiyat"
        Me.columnBirimFiyat.OptionsColumn.AllowEdit = False
        Me.columnBirimFiyat.OptionsColumn.AllowFocus = False
        Me.columnBirimFiyat.Visible = True
        Me.columnBirimFiyat.VisibleIndex = 10
        '
        'columnBrutTutar
        '
        Me.columnBrutTutar.AppearanceCell.Options.UseTextOptions = True
        Me.columnBrutTutar.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnBrutTutar.AppearanceHeader.Options.UseTextOptions = True
        Me.columnBrutTutar.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnBrutTutar.Caption = "BRÜT TUTAR"
        Me.columnBrutTutar.FieldName = "BrutTutar"
        Me.columnBrutTutar.Name = "columnBrutTutar"
        Me.columnBrutTutar.OptionsColumn.AllowEdit = False
        Me.columnBrutTutar.OptionsColumn.AllowFocus = False
        Me.columnBrutTutar.Visible = True
        Me.columnBrutTutar.VisibleIndex = 11
        '
        'columnYemKesin
        '
        Me.columnYemKesin.AppearanceCell.Options.UseTextOptions = True
        Me.columnYemKesin.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnYemKesin.AppearanceHeader.Options.UseTextOptions = True
        Me.columnYemKesin.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnYemKesin.Caption = "YEM KESİM"
        Me.columnYemKesin.FieldName = "YemKesin"
        Me.columnYemKesin.Name = "columnYemKesin"
        Me.columnYemKesin.OptionsColumn.AllowEdit = False
        Me.columnYemKesin.OptionsColumn.AllowFocus = False
        Me.columnYemKesin.Visible = True
        Me.columnYemKesin.VisibleIndex = 12
        '
        'columnDigerKesin
        '
        Me.columnDigerKesin.AppearanceCell.Options.UseTextOptions = True
        Me.columnDigerKesin.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.columnDigerKesin.AppearanceHeader.Options.UseTextOptions = True
        Me.columnDigerKesin.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.columnDigerKesin.Caption = "DİĞER KESİM"
        Me.columnDigerKesin.FieldName = "DigerKesin"
        Me.columnDigerKesin.Name = "columnDigerKesin"
        Me.columnDigerKesin.OptionsColumn.AllowEdit = False
        Me.columnDigerKesin.OptionsColumn.AllowFocus = False
        Me.columnDigerKesin.Visible = True
        Me.columnDigerKesin.VisibleIndex = 13
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'PELRELIXMustahsilMakbuzu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 653)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "PELRELIXMustahsilMakbuzu"
        Me.Text = "PELRELIXMustahsilMakbuzu"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarLargeButtonItem1 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents columnSira As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnAdSoyad As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnFirma As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnToplamaMerkezi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnKuruMadde As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnMiktar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnBirimFiyat As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnBrutTutar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnYemKesin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnDigerKesin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnTCNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnAktar As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents columnARP_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents columnARP_DEF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
End Class
