Partial Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jgstokaktarimform))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.xmlac = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem7 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem6 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.xmlkaydetbuton = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.yenilebuton = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem9 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.listekaydetmenu = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.kaydetpopmenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.menuexelkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.menupdfkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.menuhtmlkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.menutexkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.menurtfkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.onizlemebuton = New DevExpress.XtraBars.BarButtonItem()
        Me.yazdirbuton = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.menuonizleme = New DevExpress.XtraBars.BarButtonItem()
        Me.menuyazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem8 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem10 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.mubaslat = New DevExpress.XtraBars.BarButtonItem()
        Me.mutamamlandi = New DevExpress.XtraBars.BarButtonItem()
        Me.mugerial = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem11 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.urtbaslat = New DevExpress.XtraBars.BarButtonItem()
        Me.utrbitir = New DevExpress.XtraBars.BarButtonItem()
        Me.urtgerial = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem12 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.exelkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.wordkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.pdfkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.textkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.htmlkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.xmlkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.exelkaydet1 = New DevExpress.XtraBars.BarButtonItem()
        Me.wordkaydet1 = New DevExpress.XtraBars.BarCheckItem()
        Me.pdfkaydet1 = New DevExpress.XtraBars.BarButtonItem()
        Me.textkaydet1 = New DevExpress.XtraBars.BarButtonItem()
        Me.htmlkaydet1 = New DevExpress.XtraBars.BarButtonItem()
        Me.rtfkaydet1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.exelkaydet2 = New DevExpress.XtraBars.BarButtonItem()
        Me.pdfkaydet2 = New DevExpress.XtraBars.BarButtonItem()
        Me.textkaydet2 = New DevExpress.XtraBars.BarButtonItem()
        Me.htmlkaydet2 = New DevExpress.XtraBars.BarButtonItem()
        Me.rtfkaydet2 = New DevExpress.XtraBars.BarButtonItem()
        Me.ubaslat = New DevExpress.XtraBars.BarButtonItem()
        Me.ubitir = New DevExpress.XtraBars.BarButtonItem()
        Me.ugerial = New DevExpress.XtraBars.BarButtonItem()
        Me.muiptal = New DevExpress.XtraBars.BarButtonItem()
        Me.uiptal = New DevExpress.XtraBars.BarButtonItem()
        Me.logofisler = New DevExpress.XtraBars.BarButtonItem()
        Me.logofisleri = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.logofismenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem13 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.uretimtoplamlaritumu = New DevExpress.XtraBars.BarButtonItem()
        Me.uretimtoplamlarisecilen = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem14 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem15 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.logofisislemenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem17 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.grupekle = New DevExpress.XtraBars.BarButtonItem()
        Me.grupkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.grupcikar = New DevExpress.XtraBars.BarButtonItem()
        Me.grupbaslat = New DevExpress.XtraBars.BarButtonItem()
        Me.grupbitir = New DevExpress.XtraBars.BarButtonItem()
        Me.grupgoster = New DevExpress.XtraBars.BarButtonItem()
        Me.normalgoster = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem18 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.recetemenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem19 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem20 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.secmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.seckaldirmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.tumunusecmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.tumseckaldirmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.efaturaolansecmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.efaturaolmayansecmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.listeyazmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.yenilemenu = New DevExpress.XtraBars.BarButtonItem()
        Me.exelkaydetmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.pdfkaydetmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.htmlkaydetmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.textkaydetmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.rtfkatdetmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.silmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.hatadetaytekmenu = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.hatatumumenu = New DevExpress.XtraBars.BarButtonItem()
        Me.hatamenucari = New DevExpress.XtraBars.BarButtonItem()
        Me.hatamenuticislgrup = New DevExpress.XtraBars.BarButtonItem()
        Me.hatamenuodemeplan = New DevExpress.XtraBars.BarButtonItem()
        Me.hatamenusatiseleman = New DevExpress.XtraBars.BarButtonItem()
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem()
        Me.hatamenusatir = New DevExpress.XtraBars.BarButtonItem()
        Me.hatamenubirim = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.hatamenuisyrambar = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenusec = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenutumsec = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenulogodaolmayan = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmanuseckaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenutumseckaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.Stokmenulogodaolmyanlargoster = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenutumunugoster = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenuyazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenusil = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenustokhatalari = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenuyenile = New DevExpress.XtraBars.BarButtonItem()
        Me.stokmenuxmlkaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTreeListLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTreeListLookUpEdit()
        Me.TreeList1 = New DevExpress.XtraTreeList.TreeList()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.STOKBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FATURA = New JALLEREN.FATURA()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colREF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colTIP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.colKODU = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colACK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colGRUPKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKDV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSATKDV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIADKDV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBIRIMSET = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBIRIM = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HATA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.File1 = New System.Windows.Forms.OpenFileDialog()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kaydetpopmenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTreeListLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.STOKBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FATURA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowItemAnimatedHighlighting = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.xmlac, Me.BarLargeButtonItem6, Me.xmlkaydetbuton, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarSubItem1, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarLargeButtonItem7, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarLargeButtonItem9, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.onizlemebuton, Me.yazdirbuton, Me.BarSubItem2, Me.menuonizleme, Me.menuyazdir, Me.BarLargeButtonItem8, Me.BarLargeButtonItem10, Me.BarButtonItem19, Me.BarSubItem3, Me.mubaslat, Me.mutamamlandi, Me.mugerial, Me.BarLargeButtonItem11, Me.urtbaslat, Me.utrbitir, Me.urtgerial, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarListItem1, Me.listekaydetmenu, Me.BarButtonItem23, Me.BarLargeButtonItem12, Me.exelkaydet, Me.wordkaydet, Me.pdfkaydet, Me.textkaydet, Me.htmlkaydet, Me.xmlkaydet, Me.BarButtonItem32, Me.exelkaydet1, Me.wordkaydet1, Me.pdfkaydet1, Me.textkaydet1, Me.htmlkaydet1, Me.rtfkaydet1, Me.BarSubItem4, Me.exelkaydet2, Me.pdfkaydet2, Me.textkaydet2, Me.htmlkaydet2, Me.rtfkaydet2, Me.ubaslat, Me.ubitir, Me.ugerial, Me.muiptal, Me.uiptal, Me.logofisler, Me.logofisleri, Me.logofismenu, Me.BarLargeButtonItem13, Me.uretimtoplamlaritumu, Me.uretimtoplamlarisecilen, Me.BarButtonItem20, Me.BarLargeButtonItem14, Me.BarLargeButtonItem15, Me.yenilebuton, Me.BarButtonItem21, Me.BarSubItem5, Me.BarButtonItem22, Me.logofisislemenu, Me.BarButtonItem24, Me.BarLargeButtonItem17, Me.BarSubItem6, Me.grupbaslat, Me.grupbitir, Me.grupekle, Me.grupgoster, Me.grupcikar, Me.grupkaydet, Me.normalgoster, Me.BarLargeButtonItem18, Me.recetemenu, Me.BarLargeButtonItem19, Me.BarLargeButtonItem20, Me.BarButtonItem25, Me.secmenu, Me.seckaldirmenu, Me.tumunusecmenu, Me.tumseckaldirmenu, Me.efaturaolansecmenu, Me.efaturaolmayansecmenu, Me.BarButtonItem31, Me.listeyazmenu, Me.yenilemenu, Me.exelkaydetmenu, Me.pdfkaydetmenu, Me.htmlkaydetmenu, Me.textkaydetmenu, Me.rtfkatdetmenu, Me.silmenu, Me.hatadetaytekmenu, Me.BarLargeButtonItem1, Me.BarSubItem7, Me.hatatumumenu, Me.hatamenucari, Me.hatamenuticislgrup, Me.hatamenuodemeplan, Me.hatamenusatiseleman, Me.BarToolbarsListItem1, Me.hatamenusatir, Me.hatamenubirim, Me.BarLargeButtonItem2, Me.hatamenuisyrambar, Me.BarSubItem8, Me.BarButtonItem1, Me.menuexelkaydet, Me.menupdfkaydet, Me.menuhtmlkaydet, Me.menutexkaydet, Me.menurtfkaydet, Me.stokmenusec, Me.stokmenutumsec, Me.stokmenulogodaolmayan, Me.stokmanuseckaldir, Me.stokmenutumseckaldir, Me.Stokmenulogodaolmyanlargoster, Me.stokmenutumunugoster, Me.stokmenuyazdir, Me.stokmenusil, Me.stokmenustokhatalari, Me.stokmenuyenile, Me.stokmenuxmlkaydet})
        Me.BarManager1.MaxItemId = 165
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit6, Me.RepositoryItemTreeListLookUpEdit1})
        '
        'Bar2
        '
        Me.Bar2.BarName = "Tools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.xmlac), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.xmlkaydetbuton, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.yenilebuton), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem9, True), New DevExpress.XtraBars.LinkPersistInfo(Me.listekaydetmenu)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Tools"
        '
        'xmlac
        '
        Me.xmlac.Caption = "Xml Aç"
        Me.xmlac.Glyph = CType(resources.GetObject("xmlac.Glyph"), System.Drawing.Image)
        Me.xmlac.Id = 5
        Me.xmlac.LargeGlyph = CType(resources.GetObject("xmlac.LargeGlyph"), System.Drawing.Image)
        Me.xmlac.MinSize = New System.Drawing.Size(60, 0)
        Me.xmlac.Name = "xmlac"
        Me.xmlac.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem7
        '
        Me.BarLargeButtonItem7.Caption = "Bul"
        Me.BarLargeButtonItem7.Glyph = CType(resources.GetObject("BarLargeButtonItem7.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem7.Id = 20
        Me.BarLargeButtonItem7.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem7.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem7.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem7.Name = "BarLargeButtonItem7"
        '
        'BarLargeButtonItem6
        '
        Me.BarLargeButtonItem6.Caption = "Sil"
        Me.BarLargeButtonItem6.Glyph = CType(resources.GetObject("BarLargeButtonItem6.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem6.Id = 6
        Me.BarLargeButtonItem6.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem6.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem6.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem6.Name = "BarLargeButtonItem6"
        '
        'xmlkaydetbuton
        '
        Me.xmlkaydetbuton.Caption = "Logo Xml Kaydet"
        Me.xmlkaydetbuton.Glyph = CType(resources.GetObject("xmlkaydetbuton.Glyph"), System.Drawing.Image)
        Me.xmlkaydetbuton.Id = 7
        Me.xmlkaydetbuton.LargeGlyph = CType(resources.GetObject("xmlkaydetbuton.LargeGlyph"), System.Drawing.Image)
        Me.xmlkaydetbuton.MinSize = New System.Drawing.Size(60, 0)
        Me.xmlkaydetbuton.Name = "xmlkaydetbuton"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.ActAsDropDown = True
        Me.BarLargeButtonItem1.Caption = "Hatalar"
        Me.BarLargeButtonItem1.Glyph = CType(resources.GetObject("BarLargeButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem1.Id = 134
        Me.BarLargeButtonItem1.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem1.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        '
        'yenilebuton
        '
        Me.yenilebuton.Caption = "Yenile"
        Me.yenilebuton.Glyph = CType(resources.GetObject("yenilebuton.Glyph"), System.Drawing.Image)
        Me.yenilebuton.Id = 98
        Me.yenilebuton.LargeGlyph = CType(resources.GetObject("yenilebuton.LargeGlyph"), System.Drawing.Image)
        Me.yenilebuton.MinSize = New System.Drawing.Size(60, 0)
        Me.yenilebuton.Name = "yenilebuton"
        '
        'BarLargeButtonItem9
        '
        Me.BarLargeButtonItem9.Caption = "Liste Yazdır"
        Me.BarLargeButtonItem9.CloseSubMenuOnClick = False
        Me.BarLargeButtonItem9.Glyph = CType(resources.GetObject("BarLargeButtonItem9.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem9.Id = 34
        Me.BarLargeButtonItem9.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem9.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem9.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem9.Name = "BarLargeButtonItem9"
        '
        'listekaydetmenu
        '
        Me.listekaydetmenu.ActAsDropDown = True
        Me.listekaydetmenu.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.listekaydetmenu.Caption = "Liste Kaydet"
        Me.listekaydetmenu.DropDownControl = Me.kaydetpopmenu
        Me.listekaydetmenu.Glyph = CType(resources.GetObject("listekaydetmenu.Glyph"), System.Drawing.Image)
        Me.listekaydetmenu.Id = 60
        Me.listekaydetmenu.LargeGlyph = CType(resources.GetObject("listekaydetmenu.LargeGlyph"), System.Drawing.Image)
        Me.listekaydetmenu.MinSize = New System.Drawing.Size(60, 0)
        Me.listekaydetmenu.Name = "listekaydetmenu"
        '
        'kaydetpopmenu
        '
        Me.kaydetpopmenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.menuexelkaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.menupdfkaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.menuhtmlkaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.menutexkaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.menurtfkaydet)})
        Me.kaydetpopmenu.Manager = Me.BarManager1
        Me.kaydetpopmenu.Name = "kaydetpopmenu"
        '
        'menuexelkaydet
        '
        Me.menuexelkaydet.Caption = "Exel"
        Me.menuexelkaydet.Glyph = CType(resources.GetObject("menuexelkaydet.Glyph"), System.Drawing.Image)
        Me.menuexelkaydet.Id = 148
        Me.menuexelkaydet.LargeGlyph = CType(resources.GetObject("menuexelkaydet.LargeGlyph"), System.Drawing.Image)
        Me.menuexelkaydet.Name = "menuexelkaydet"
        '
        'menupdfkaydet
        '
        Me.menupdfkaydet.Caption = "Pdf"
        Me.menupdfkaydet.Glyph = CType(resources.GetObject("menupdfkaydet.Glyph"), System.Drawing.Image)
        Me.menupdfkaydet.Id = 149
        Me.menupdfkaydet.LargeGlyph = CType(resources.GetObject("menupdfkaydet.LargeGlyph"), System.Drawing.Image)
        Me.menupdfkaydet.Name = "menupdfkaydet"
        '
        'menuhtmlkaydet
        '
        Me.menuhtmlkaydet.Caption = "Html"
        Me.menuhtmlkaydet.Glyph = CType(resources.GetObject("menuhtmlkaydet.Glyph"), System.Drawing.Image)
        Me.menuhtmlkaydet.Id = 150
        Me.menuhtmlkaydet.LargeGlyph = CType(resources.GetObject("menuhtmlkaydet.LargeGlyph"), System.Drawing.Image)
        Me.menuhtmlkaydet.Name = "menuhtmlkaydet"
        '
        'menutexkaydet
        '
        Me.menutexkaydet.Caption = "Tex"
        Me.menutexkaydet.Glyph = CType(resources.GetObject("menutexkaydet.Glyph"), System.Drawing.Image)
        Me.menutexkaydet.Id = 151
        Me.menutexkaydet.LargeGlyph = CType(resources.GetObject("menutexkaydet.LargeGlyph"), System.Drawing.Image)
        Me.menutexkaydet.Name = "menutexkaydet"
        '
        'menurtfkaydet
        '
        Me.menurtfkaydet.Caption = "Rtf"
        Me.menurtfkaydet.Glyph = CType(resources.GetObject("menurtfkaydet.Glyph"), System.Drawing.Image)
        Me.menurtfkaydet.Id = 152
        Me.menurtfkaydet.LargeGlyph = CType(resources.GetObject("menurtfkaydet.LargeGlyph"), System.Drawing.Image)
        Me.menurtfkaydet.Name = "menurtfkaydet"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(989, 65)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 408)
        Me.barDockControlBottom.Size = New System.Drawing.Size(989, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 65)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 343)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(989, 65)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 343)
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Ekle                 "
        Me.BarButtonItem4.Glyph = CType(resources.GetObject("BarButtonItem4.Glyph"), System.Drawing.Image)
        Me.BarButtonItem4.Id = 9
        Me.BarButtonItem4.LargeGlyph = CType(resources.GetObject("BarButtonItem4.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Değiştir"
        Me.BarButtonItem5.Glyph = CType(resources.GetObject("BarButtonItem5.Glyph"), System.Drawing.Image)
        Me.BarButtonItem5.Id = 10
        Me.BarButtonItem5.LargeGlyph = CType(resources.GetObject("BarButtonItem5.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Sil"
        Me.BarButtonItem6.Glyph = CType(resources.GetObject("BarButtonItem6.Glyph"), System.Drawing.Image)
        Me.BarButtonItem6.Id = 11
        Me.BarButtonItem6.LargeGlyph = CType(resources.GetObject("BarButtonItem6.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Bul"
        Me.BarButtonItem7.Glyph = CType(resources.GetObject("BarButtonItem7.Glyph"), System.Drawing.Image)
        Me.BarButtonItem7.Id = 12
        Me.BarButtonItem7.LargeGlyph = CType(resources.GetObject("BarButtonItem7.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Üretim Durumu"
        Me.BarSubItem1.Id = 13
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Beklemede"
        Me.BarButtonItem8.Glyph = CType(resources.GetObject("BarButtonItem8.Glyph"), System.Drawing.Image)
        Me.BarButtonItem8.Id = 14
        Me.BarButtonItem8.LargeGlyph = CType(resources.GetObject("BarButtonItem8.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Başladı"
        Me.BarButtonItem9.Glyph = CType(resources.GetObject("BarButtonItem9.Glyph"), System.Drawing.Image)
        Me.BarButtonItem9.Id = 15
        Me.BarButtonItem9.LargeGlyph = CType(resources.GetObject("BarButtonItem9.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Tamamlandı"
        Me.BarButtonItem10.Glyph = CType(resources.GetObject("BarButtonItem10.Glyph"), System.Drawing.Image)
        Me.BarButtonItem10.Id = 16
        Me.BarButtonItem10.LargeGlyph = CType(resources.GetObject("BarButtonItem10.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Sevkedildi"
        Me.BarButtonItem11.Glyph = CType(resources.GetObject("BarButtonItem11.Glyph"), System.Drawing.Image)
        Me.BarButtonItem11.Id = 17
        Me.BarButtonItem11.LargeGlyph = CType(resources.GetObject("BarButtonItem11.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Filtre"
        Me.BarButtonItem12.Glyph = CType(resources.GetObject("BarButtonItem12.Glyph"), System.Drawing.Image)
        Me.BarButtonItem12.Id = 23
        Me.BarButtonItem12.LargeGlyph = CType(resources.GetObject("BarButtonItem12.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Yazdır"
        Me.BarButtonItem13.Glyph = CType(resources.GetObject("BarButtonItem13.Glyph"), System.Drawing.Image)
        Me.BarButtonItem13.Id = 24
        Me.BarButtonItem13.LargeGlyph = CType(resources.GetObject("BarButtonItem13.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Önizleme"
        Me.BarButtonItem14.Id = 31
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Yazdır"
        Me.BarButtonItem15.Id = 32
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Önizleme"
        Me.BarButtonItem16.Id = 36
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Önizleme"
        Me.BarButtonItem17.Glyph = CType(resources.GetObject("BarButtonItem17.Glyph"), System.Drawing.Image)
        Me.BarButtonItem17.Id = 37
        Me.BarButtonItem17.LargeGlyph = CType(resources.GetObject("BarButtonItem17.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "Yazdır"
        Me.BarButtonItem18.Glyph = CType(resources.GetObject("BarButtonItem18.Glyph"), System.Drawing.Image)
        Me.BarButtonItem18.Id = 38
        Me.BarButtonItem18.LargeGlyph = CType(resources.GetObject("BarButtonItem18.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'onizlemebuton
        '
        Me.onizlemebuton.Caption = "Önizleme"
        Me.onizlemebuton.Glyph = CType(resources.GetObject("onizlemebuton.Glyph"), System.Drawing.Image)
        Me.onizlemebuton.Id = 39
        Me.onizlemebuton.LargeGlyph = CType(resources.GetObject("onizlemebuton.LargeGlyph"), System.Drawing.Image)
        Me.onizlemebuton.Name = "onizlemebuton"
        '
        'yazdirbuton
        '
        Me.yazdirbuton.Caption = "Yazdır"
        Me.yazdirbuton.Glyph = CType(resources.GetObject("yazdirbuton.Glyph"), System.Drawing.Image)
        Me.yazdirbuton.Id = 40
        Me.yazdirbuton.LargeGlyph = CType(resources.GetObject("yazdirbuton.LargeGlyph"), System.Drawing.Image)
        Me.yazdirbuton.Name = "yazdirbuton"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Caption = "Yazdır"
        Me.BarSubItem2.Glyph = CType(resources.GetObject("BarSubItem2.Glyph"), System.Drawing.Image)
        Me.BarSubItem2.Id = 41
        Me.BarSubItem2.LargeGlyph = CType(resources.GetObject("BarSubItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.menuonizleme), New DevExpress.XtraBars.LinkPersistInfo(Me.menuyazdir)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'menuonizleme
        '
        Me.menuonizleme.Caption = "Önizleme"
        Me.menuonizleme.Glyph = CType(resources.GetObject("menuonizleme.Glyph"), System.Drawing.Image)
        Me.menuonizleme.Id = 42
        Me.menuonizleme.LargeGlyph = CType(resources.GetObject("menuonizleme.LargeGlyph"), System.Drawing.Image)
        Me.menuonizleme.Name = "menuonizleme"
        '
        'menuyazdir
        '
        Me.menuyazdir.Caption = "Yazdır"
        Me.menuyazdir.Glyph = CType(resources.GetObject("menuyazdir.Glyph"), System.Drawing.Image)
        Me.menuyazdir.Id = 43
        Me.menuyazdir.LargeGlyph = CType(resources.GetObject("menuyazdir.LargeGlyph"), System.Drawing.Image)
        Me.menuyazdir.Name = "menuyazdir"
        '
        'BarLargeButtonItem8
        '
        Me.BarLargeButtonItem8.Caption = "Masraf"
        Me.BarLargeButtonItem8.Glyph = CType(resources.GetObject("BarLargeButtonItem8.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem8.Id = 45
        Me.BarLargeButtonItem8.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem8.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem8.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem8.Name = "BarLargeButtonItem8"
        '
        'BarLargeButtonItem10
        '
        Me.BarLargeButtonItem10.Caption = "Filtre"
        Me.BarLargeButtonItem10.Glyph = CType(resources.GetObject("BarLargeButtonItem10.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem10.Id = 46
        Me.BarLargeButtonItem10.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem10.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem10.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem10.Name = "BarLargeButtonItem10"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Üretim"
        Me.BarButtonItem19.Id = 47
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Caption = "Üretim"
        Me.BarSubItem3.Glyph = CType(resources.GetObject("BarSubItem3.Glyph"), System.Drawing.Image)
        Me.BarSubItem3.Id = 48
        Me.BarSubItem3.LargeGlyph = CType(resources.GetObject("BarSubItem3.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem3.Name = "BarSubItem3"
        Me.BarSubItem3.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mubaslat
        '
        Me.mubaslat.Caption = "Başlat"
        Me.mubaslat.Glyph = CType(resources.GetObject("mubaslat.Glyph"), System.Drawing.Image)
        Me.mubaslat.Id = 49
        Me.mubaslat.LargeGlyph = CType(resources.GetObject("mubaslat.LargeGlyph"), System.Drawing.Image)
        Me.mubaslat.Name = "mubaslat"
        '
        'mutamamlandi
        '
        Me.mutamamlandi.Caption = "Tamamlandı"
        Me.mutamamlandi.Glyph = CType(resources.GetObject("mutamamlandi.Glyph"), System.Drawing.Image)
        Me.mutamamlandi.Id = 50
        Me.mutamamlandi.LargeGlyph = CType(resources.GetObject("mutamamlandi.LargeGlyph"), System.Drawing.Image)
        Me.mutamamlandi.Name = "mutamamlandi"
        '
        'mugerial
        '
        Me.mugerial.Caption = "Geri Al"
        Me.mugerial.Glyph = CType(resources.GetObject("mugerial.Glyph"), System.Drawing.Image)
        Me.mugerial.Id = 51
        Me.mugerial.LargeGlyph = CType(resources.GetObject("mugerial.LargeGlyph"), System.Drawing.Image)
        Me.mugerial.Name = "mugerial"
        '
        'BarLargeButtonItem11
        '
        Me.BarLargeButtonItem11.ActAsDropDown = True
        Me.BarLargeButtonItem11.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarLargeButtonItem11.Caption = "Üretim"
        Me.BarLargeButtonItem11.Glyph = CType(resources.GetObject("BarLargeButtonItem11.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem11.Id = 52
        Me.BarLargeButtonItem11.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem11.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem11.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem11.Name = "BarLargeButtonItem11"
        '
        'urtbaslat
        '
        Me.urtbaslat.Caption = "Başlat"
        Me.urtbaslat.Glyph = CType(resources.GetObject("urtbaslat.Glyph"), System.Drawing.Image)
        Me.urtbaslat.Id = 54
        Me.urtbaslat.LargeGlyph = CType(resources.GetObject("urtbaslat.LargeGlyph"), System.Drawing.Image)
        Me.urtbaslat.Name = "urtbaslat"
        '
        'utrbitir
        '
        Me.utrbitir.Caption = "Bitir"
        Me.utrbitir.Glyph = CType(resources.GetObject("utrbitir.Glyph"), System.Drawing.Image)
        Me.utrbitir.Id = 55
        Me.utrbitir.LargeGlyph = CType(resources.GetObject("utrbitir.LargeGlyph"), System.Drawing.Image)
        Me.utrbitir.Name = "utrbitir"
        '
        'urtgerial
        '
        Me.urtgerial.Caption = "Geri Al"
        Me.urtgerial.Glyph = CType(resources.GetObject("urtgerial.Glyph"), System.Drawing.Image)
        Me.urtgerial.Id = 56
        Me.urtgerial.LargeGlyph = CType(resources.GetObject("urtgerial.LargeGlyph"), System.Drawing.Image)
        Me.urtgerial.Name = "urtgerial"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Filtre"
        Me.BarButtonItem26.Glyph = CType(resources.GetObject("BarButtonItem26.Glyph"), System.Drawing.Image)
        Me.BarButtonItem26.Id = 57
        Me.BarButtonItem26.LargeGlyph = CType(resources.GetObject("BarButtonItem26.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "Masraf"
        Me.BarButtonItem27.Glyph = CType(resources.GetObject("BarButtonItem27.Glyph"), System.Drawing.Image)
        Me.BarButtonItem27.Id = 58
        Me.BarButtonItem27.LargeGlyph = CType(resources.GetObject("BarButtonItem27.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem27.Name = "BarButtonItem27"
        '
        'BarListItem1
        '
        Me.BarListItem1.Caption = "BarListItem1"
        Me.BarListItem1.Id = 59
        Me.BarListItem1.Name = "BarListItem1"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Exel"
        Me.BarButtonItem23.Glyph = CType(resources.GetObject("BarButtonItem23.Glyph"), System.Drawing.Image)
        Me.BarButtonItem23.Id = 61
        Me.BarButtonItem23.LargeGlyph = CType(resources.GetObject("BarButtonItem23.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarLargeButtonItem12
        '
        Me.BarLargeButtonItem12.Caption = "Word"
        Me.BarLargeButtonItem12.Glyph = CType(resources.GetObject("BarLargeButtonItem12.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem12.Id = 62
        Me.BarLargeButtonItem12.Name = "BarLargeButtonItem12"
        '
        'exelkaydet
        '
        Me.exelkaydet.Caption = "Exel            "
        Me.exelkaydet.Glyph = CType(resources.GetObject("exelkaydet.Glyph"), System.Drawing.Image)
        Me.exelkaydet.Id = 63
        Me.exelkaydet.LargeGlyph = CType(resources.GetObject("exelkaydet.LargeGlyph"), System.Drawing.Image)
        Me.exelkaydet.Name = "exelkaydet"
        '
        'wordkaydet
        '
        Me.wordkaydet.Caption = "Word"
        Me.wordkaydet.Glyph = CType(resources.GetObject("wordkaydet.Glyph"), System.Drawing.Image)
        Me.wordkaydet.Id = 64
        Me.wordkaydet.Name = "wordkaydet"
        '
        'pdfkaydet
        '
        Me.pdfkaydet.Caption = "Pdf"
        Me.pdfkaydet.Glyph = CType(resources.GetObject("pdfkaydet.Glyph"), System.Drawing.Image)
        Me.pdfkaydet.Id = 66
        Me.pdfkaydet.Name = "pdfkaydet"
        '
        'textkaydet
        '
        Me.textkaydet.Caption = "Text"
        Me.textkaydet.Glyph = CType(resources.GetObject("textkaydet.Glyph"), System.Drawing.Image)
        Me.textkaydet.Id = 67
        Me.textkaydet.Name = "textkaydet"
        '
        'htmlkaydet
        '
        Me.htmlkaydet.Caption = "Html"
        Me.htmlkaydet.Glyph = CType(resources.GetObject("htmlkaydet.Glyph"), System.Drawing.Image)
        Me.htmlkaydet.Id = 68
        Me.htmlkaydet.Name = "htmlkaydet"
        '
        'xmlkaydet
        '
        Me.xmlkaydet.Caption = "Xml"
        Me.xmlkaydet.Glyph = CType(resources.GetObject("xmlkaydet.Glyph"), System.Drawing.Image)
        Me.xmlkaydet.Id = 69
        Me.xmlkaydet.Name = "xmlkaydet"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "BarButtonItem32"
        Me.BarButtonItem32.Id = 70
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'exelkaydet1
        '
        Me.exelkaydet1.Caption = "Exel                  "
        Me.exelkaydet1.Glyph = CType(resources.GetObject("exelkaydet1.Glyph"), System.Drawing.Image)
        Me.exelkaydet1.Id = 71
        Me.exelkaydet1.Name = "exelkaydet1"
        '
        'wordkaydet1
        '
        Me.wordkaydet1.Caption = "Word"
        Me.wordkaydet1.Glyph = CType(resources.GetObject("wordkaydet1.Glyph"), System.Drawing.Image)
        Me.wordkaydet1.Id = 72
        Me.wordkaydet1.Name = "wordkaydet1"
        '
        'pdfkaydet1
        '
        Me.pdfkaydet1.Caption = "Pdf"
        Me.pdfkaydet1.Glyph = CType(resources.GetObject("pdfkaydet1.Glyph"), System.Drawing.Image)
        Me.pdfkaydet1.Id = 73
        Me.pdfkaydet1.Name = "pdfkaydet1"
        '
        'textkaydet1
        '
        Me.textkaydet1.Caption = "Text"
        Me.textkaydet1.Glyph = CType(resources.GetObject("textkaydet1.Glyph"), System.Drawing.Image)
        Me.textkaydet1.Id = 74
        Me.textkaydet1.Name = "textkaydet1"
        '
        'htmlkaydet1
        '
        Me.htmlkaydet1.Caption = "Html"
        Me.htmlkaydet1.Glyph = CType(resources.GetObject("htmlkaydet1.Glyph"), System.Drawing.Image)
        Me.htmlkaydet1.Id = 75
        Me.htmlkaydet1.Name = "htmlkaydet1"
        '
        'rtfkaydet1
        '
        Me.rtfkaydet1.Caption = "Rtf"
        Me.rtfkaydet1.Glyph = CType(resources.GetObject("rtfkaydet1.Glyph"), System.Drawing.Image)
        Me.rtfkaydet1.Id = 76
        Me.rtfkaydet1.Name = "rtfkaydet1"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Caption = "Liste Kaydet"
        Me.BarSubItem4.Glyph = CType(resources.GetObject("BarSubItem4.Glyph"), System.Drawing.Image)
        Me.BarSubItem4.Id = 77
        Me.BarSubItem4.LargeGlyph = CType(resources.GetObject("BarSubItem4.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.exelkaydet2), New DevExpress.XtraBars.LinkPersistInfo(Me.pdfkaydet2), New DevExpress.XtraBars.LinkPersistInfo(Me.textkaydet2), New DevExpress.XtraBars.LinkPersistInfo(Me.htmlkaydet2), New DevExpress.XtraBars.LinkPersistInfo(Me.rtfkaydet2)})
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'exelkaydet2
        '
        Me.exelkaydet2.Caption = "Exel"
        Me.exelkaydet2.Glyph = CType(resources.GetObject("exelkaydet2.Glyph"), System.Drawing.Image)
        Me.exelkaydet2.Id = 78
        Me.exelkaydet2.LargeGlyph = CType(resources.GetObject("exelkaydet2.LargeGlyph"), System.Drawing.Image)
        Me.exelkaydet2.Name = "exelkaydet2"
        '
        'pdfkaydet2
        '
        Me.pdfkaydet2.Caption = "Pdf"
        Me.pdfkaydet2.Glyph = CType(resources.GetObject("pdfkaydet2.Glyph"), System.Drawing.Image)
        Me.pdfkaydet2.Id = 79
        Me.pdfkaydet2.LargeGlyph = CType(resources.GetObject("pdfkaydet2.LargeGlyph"), System.Drawing.Image)
        Me.pdfkaydet2.Name = "pdfkaydet2"
        '
        'textkaydet2
        '
        Me.textkaydet2.Caption = "Text"
        Me.textkaydet2.Glyph = CType(resources.GetObject("textkaydet2.Glyph"), System.Drawing.Image)
        Me.textkaydet2.Id = 80
        Me.textkaydet2.LargeGlyph = CType(resources.GetObject("textkaydet2.LargeGlyph"), System.Drawing.Image)
        Me.textkaydet2.Name = "textkaydet2"
        '
        'htmlkaydet2
        '
        Me.htmlkaydet2.Caption = "Html"
        Me.htmlkaydet2.Glyph = CType(resources.GetObject("htmlkaydet2.Glyph"), System.Drawing.Image)
        Me.htmlkaydet2.Id = 81
        Me.htmlkaydet2.LargeGlyph = CType(resources.GetObject("htmlkaydet2.LargeGlyph"), System.Drawing.Image)
        Me.htmlkaydet2.Name = "htmlkaydet2"
        '
        'rtfkaydet2
        '
        Me.rtfkaydet2.Caption = "Rtf"
        Me.rtfkaydet2.Glyph = CType(resources.GetObject("rtfkaydet2.Glyph"), System.Drawing.Image)
        Me.rtfkaydet2.Id = 82
        Me.rtfkaydet2.LargeGlyph = CType(resources.GetObject("rtfkaydet2.LargeGlyph"), System.Drawing.Image)
        Me.rtfkaydet2.Name = "rtfkaydet2"
        '
        'ubaslat
        '
        Me.ubaslat.Caption = "Başlat"
        Me.ubaslat.Glyph = CType(resources.GetObject("ubaslat.Glyph"), System.Drawing.Image)
        Me.ubaslat.Id = 83
        Me.ubaslat.LargeGlyph = CType(resources.GetObject("ubaslat.LargeGlyph"), System.Drawing.Image)
        Me.ubaslat.Name = "ubaslat"
        '
        'ubitir
        '
        Me.ubitir.Caption = "Tamamlandı"
        Me.ubitir.Glyph = CType(resources.GetObject("ubitir.Glyph"), System.Drawing.Image)
        Me.ubitir.Id = 84
        Me.ubitir.LargeGlyph = CType(resources.GetObject("ubitir.LargeGlyph"), System.Drawing.Image)
        Me.ubitir.Name = "ubitir"
        '
        'ugerial
        '
        Me.ugerial.Caption = "Gerial"
        Me.ugerial.Glyph = CType(resources.GetObject("ugerial.Glyph"), System.Drawing.Image)
        Me.ugerial.Id = 85
        Me.ugerial.LargeGlyph = CType(resources.GetObject("ugerial.LargeGlyph"), System.Drawing.Image)
        Me.ugerial.Name = "ugerial"
        '
        'muiptal
        '
        Me.muiptal.Caption = "İptal"
        Me.muiptal.Glyph = CType(resources.GetObject("muiptal.Glyph"), System.Drawing.Image)
        Me.muiptal.Id = 86
        Me.muiptal.LargeGlyph = CType(resources.GetObject("muiptal.LargeGlyph"), System.Drawing.Image)
        Me.muiptal.Name = "muiptal"
        '
        'uiptal
        '
        Me.uiptal.Caption = "İptal"
        Me.uiptal.Glyph = CType(resources.GetObject("uiptal.Glyph"), System.Drawing.Image)
        Me.uiptal.Id = 87
        Me.uiptal.LargeGlyph = CType(resources.GetObject("uiptal.LargeGlyph"), System.Drawing.Image)
        Me.uiptal.Name = "uiptal"
        '
        'logofisler
        '
        Me.logofisler.Caption = "Logo Fisleri"
        Me.logofisler.Glyph = CType(resources.GetObject("logofisler.Glyph"), System.Drawing.Image)
        Me.logofisler.Id = 88
        Me.logofisler.LargeGlyph = CType(resources.GetObject("logofisler.LargeGlyph"), System.Drawing.Image)
        Me.logofisler.Name = "logofisler"
        '
        'logofisleri
        '
        Me.logofisleri.Caption = "Logo Fişleri"
        Me.logofisleri.Glyph = CType(resources.GetObject("logofisleri.Glyph"), System.Drawing.Image)
        Me.logofisleri.Id = 89
        Me.logofisleri.LargeGlyph = CType(resources.GetObject("logofisleri.LargeGlyph"), System.Drawing.Image)
        Me.logofisleri.MinSize = New System.Drawing.Size(60, 0)
        Me.logofisleri.Name = "logofisleri"
        '
        'logofismenu
        '
        Me.logofismenu.Caption = "Logo Fişleri"
        Me.logofismenu.Glyph = CType(resources.GetObject("logofismenu.Glyph"), System.Drawing.Image)
        Me.logofismenu.Id = 90
        Me.logofismenu.LargeGlyph = CType(resources.GetObject("logofismenu.LargeGlyph"), System.Drawing.Image)
        Me.logofismenu.Name = "logofismenu"
        '
        'BarLargeButtonItem13
        '
        Me.BarLargeButtonItem13.ActAsDropDown = True
        Me.BarLargeButtonItem13.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarLargeButtonItem13.Caption = "İhtiyaç Listesi"
        Me.BarLargeButtonItem13.Glyph = CType(resources.GetObject("BarLargeButtonItem13.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem13.Id = 91
        Me.BarLargeButtonItem13.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem13.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem13.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem13.Name = "BarLargeButtonItem13"
        '
        'uretimtoplamlaritumu
        '
        Me.uretimtoplamlaritumu.Caption = "Tümü"
        Me.uretimtoplamlaritumu.Glyph = CType(resources.GetObject("uretimtoplamlaritumu.Glyph"), System.Drawing.Image)
        Me.uretimtoplamlaritumu.Id = 92
        Me.uretimtoplamlaritumu.LargeGlyph = CType(resources.GetObject("uretimtoplamlaritumu.LargeGlyph"), System.Drawing.Image)
        Me.uretimtoplamlaritumu.Name = "uretimtoplamlaritumu"
        '
        'uretimtoplamlarisecilen
        '
        Me.uretimtoplamlarisecilen.Caption = "Seçilen Üretimler"
        Me.uretimtoplamlarisecilen.Glyph = CType(resources.GetObject("uretimtoplamlarisecilen.Glyph"), System.Drawing.Image)
        Me.uretimtoplamlarisecilen.Id = 93
        Me.uretimtoplamlarisecilen.LargeGlyph = CType(resources.GetObject("uretimtoplamlarisecilen.LargeGlyph"), System.Drawing.Image)
        Me.uretimtoplamlarisecilen.Name = "uretimtoplamlarisecilen"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Log"
        Me.BarButtonItem20.Glyph = CType(resources.GetObject("BarButtonItem20.Glyph"), System.Drawing.Image)
        Me.BarButtonItem20.Id = 94
        Me.BarButtonItem20.LargeGlyph = CType(resources.GetObject("BarButtonItem20.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarLargeButtonItem14
        '
        Me.BarLargeButtonItem14.Caption = "Log"
        Me.BarLargeButtonItem14.Glyph = CType(resources.GetObject("BarLargeButtonItem14.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem14.Id = 96
        Me.BarLargeButtonItem14.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem14.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem14.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem14.Name = "BarLargeButtonItem14"
        '
        'BarLargeButtonItem15
        '
        Me.BarLargeButtonItem15.Caption = "Reçete"
        Me.BarLargeButtonItem15.Glyph = CType(resources.GetObject("BarLargeButtonItem15.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem15.Id = 97
        Me.BarLargeButtonItem15.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem15.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem15.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem15.Name = "BarLargeButtonItem15"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "İncele"
        Me.BarButtonItem21.Glyph = CType(resources.GetObject("BarButtonItem21.Glyph"), System.Drawing.Image)
        Me.BarButtonItem21.Id = 99
        Me.BarButtonItem21.LargeGlyph = CType(resources.GetObject("BarButtonItem21.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Id = 100
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "İhtiyaç Listesi"
        Me.BarButtonItem22.Glyph = CType(resources.GetObject("BarButtonItem22.Glyph"), System.Drawing.Image)
        Me.BarButtonItem22.Id = 101
        Me.BarButtonItem22.LargeGlyph = CType(resources.GetObject("BarButtonItem22.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'logofisislemenu
        '
        Me.logofisislemenu.Caption = "Logo Fişleri İşle"
        Me.logofisislemenu.Glyph = CType(resources.GetObject("logofisislemenu.Glyph"), System.Drawing.Image)
        Me.logofisislemenu.Id = 102
        Me.logofisislemenu.LargeGlyph = CType(resources.GetObject("logofisislemenu.LargeGlyph"), System.Drawing.Image)
        Me.logofisislemenu.Name = "logofisislemenu"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Kopyala"
        Me.BarButtonItem24.Glyph = CType(resources.GetObject("BarButtonItem24.Glyph"), System.Drawing.Image)
        Me.BarButtonItem24.Id = 103
        Me.BarButtonItem24.LargeGlyph = CType(resources.GetObject("BarButtonItem24.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarLargeButtonItem17
        '
        Me.BarLargeButtonItem17.Caption = "Kopyala"
        Me.BarLargeButtonItem17.Glyph = CType(resources.GetObject("BarLargeButtonItem17.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem17.Id = 104
        Me.BarLargeButtonItem17.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem17.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem17.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem17.Name = "BarLargeButtonItem17"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "Grup"
        Me.BarSubItem6.Glyph = CType(resources.GetObject("BarSubItem6.Glyph"), System.Drawing.Image)
        Me.BarSubItem6.Id = 105
        Me.BarSubItem6.LargeGlyph = CType(resources.GetObject("BarSubItem6.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem6.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.grupekle), New DevExpress.XtraBars.LinkPersistInfo(Me.grupkaydet), New DevExpress.XtraBars.LinkPersistInfo(Me.grupcikar)})
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'grupekle
        '
        Me.grupekle.Caption = "Kes"
        Me.grupekle.Glyph = CType(resources.GetObject("grupekle.Glyph"), System.Drawing.Image)
        Me.grupekle.Id = 108
        Me.grupekle.LargeGlyph = CType(resources.GetObject("grupekle.LargeGlyph"), System.Drawing.Image)
        Me.grupekle.Name = "grupekle"
        '
        'grupkaydet
        '
        Me.grupkaydet.Caption = "Yapıştır"
        Me.grupkaydet.Enabled = False
        Me.grupkaydet.Glyph = CType(resources.GetObject("grupkaydet.Glyph"), System.Drawing.Image)
        Me.grupkaydet.Id = 111
        Me.grupkaydet.LargeGlyph = CType(resources.GetObject("grupkaydet.LargeGlyph"), System.Drawing.Image)
        Me.grupkaydet.Name = "grupkaydet"
        '
        'grupcikar
        '
        Me.grupcikar.Caption = "Gruptan Çıkar"
        Me.grupcikar.Glyph = CType(resources.GetObject("grupcikar.Glyph"), System.Drawing.Image)
        Me.grupcikar.Id = 110
        Me.grupcikar.LargeGlyph = CType(resources.GetObject("grupcikar.LargeGlyph"), System.Drawing.Image)
        Me.grupcikar.Name = "grupcikar"
        '
        'grupbaslat
        '
        Me.grupbaslat.Caption = "Gruplamayı Başlat"
        Me.grupbaslat.Glyph = CType(resources.GetObject("grupbaslat.Glyph"), System.Drawing.Image)
        Me.grupbaslat.Id = 106
        Me.grupbaslat.LargeGlyph = CType(resources.GetObject("grupbaslat.LargeGlyph"), System.Drawing.Image)
        Me.grupbaslat.Name = "grupbaslat"
        '
        'grupbitir
        '
        Me.grupbitir.Caption = "Gruplamayı Bitir"
        Me.grupbitir.Enabled = False
        Me.grupbitir.Glyph = CType(resources.GetObject("grupbitir.Glyph"), System.Drawing.Image)
        Me.grupbitir.Id = 107
        Me.grupbitir.LargeGlyph = CType(resources.GetObject("grupbitir.LargeGlyph"), System.Drawing.Image)
        Me.grupbitir.Name = "grupbitir"
        '
        'grupgoster
        '
        Me.grupgoster.Caption = "Grup Göster"
        Me.grupgoster.Glyph = CType(resources.GetObject("grupgoster.Glyph"), System.Drawing.Image)
        Me.grupgoster.Id = 109
        Me.grupgoster.LargeGlyph = CType(resources.GetObject("grupgoster.LargeGlyph"), System.Drawing.Image)
        Me.grupgoster.Name = "grupgoster"
        '
        'normalgoster
        '
        Me.normalgoster.Caption = "Grup Kapat"
        Me.normalgoster.Glyph = CType(resources.GetObject("normalgoster.Glyph"), System.Drawing.Image)
        Me.normalgoster.Id = 112
        Me.normalgoster.LargeGlyph = CType(resources.GetObject("normalgoster.LargeGlyph"), System.Drawing.Image)
        Me.normalgoster.Name = "normalgoster"
        '
        'BarLargeButtonItem18
        '
        Me.BarLargeButtonItem18.Caption = "Üretim Grubu"
        Me.BarLargeButtonItem18.Glyph = CType(resources.GetObject("BarLargeButtonItem18.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem18.Id = 113
        Me.BarLargeButtonItem18.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem18.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem18.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem18.Name = "BarLargeButtonItem18"
        '
        'recetemenu
        '
        Me.recetemenu.Caption = "Reçete"
        Me.recetemenu.Glyph = CType(resources.GetObject("recetemenu.Glyph"), System.Drawing.Image)
        Me.recetemenu.Id = 114
        Me.recetemenu.LargeGlyph = CType(resources.GetObject("recetemenu.LargeGlyph"), System.Drawing.Image)
        Me.recetemenu.Name = "recetemenu"
        '
        'BarLargeButtonItem19
        '
        Me.BarLargeButtonItem19.Caption = "Raporlar"
        Me.BarLargeButtonItem19.Glyph = CType(resources.GetObject("BarLargeButtonItem19.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem19.Id = 115
        Me.BarLargeButtonItem19.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem19.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem19.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem19.Name = "BarLargeButtonItem19"
        '
        'BarLargeButtonItem20
        '
        Me.BarLargeButtonItem20.Caption = "Sipariş"
        Me.BarLargeButtonItem20.Glyph = CType(resources.GetObject("BarLargeButtonItem20.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem20.Id = 116
        Me.BarLargeButtonItem20.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem20.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem20.MinSize = New System.Drawing.Size(60, 0)
        Me.BarLargeButtonItem20.Name = "BarLargeButtonItem20"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Seri/Lot Bilgileri"
        Me.BarButtonItem25.Glyph = CType(resources.GetObject("BarButtonItem25.Glyph"), System.Drawing.Image)
        Me.BarButtonItem25.Id = 117
        Me.BarButtonItem25.LargeGlyph = CType(resources.GetObject("BarButtonItem25.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem25.Name = "BarButtonItem25"
        Me.BarButtonItem25.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'secmenu
        '
        Me.secmenu.Caption = "Seç"
        Me.secmenu.Glyph = CType(resources.GetObject("secmenu.Glyph"), System.Drawing.Image)
        Me.secmenu.Id = 118
        Me.secmenu.Name = "secmenu"
        '
        'seckaldirmenu
        '
        Me.seckaldirmenu.Caption = "Seçimi Kaldır"
        Me.seckaldirmenu.Glyph = CType(resources.GetObject("seckaldirmenu.Glyph"), System.Drawing.Image)
        Me.seckaldirmenu.Id = 119
        Me.seckaldirmenu.LargeGlyph = CType(resources.GetObject("seckaldirmenu.LargeGlyph"), System.Drawing.Image)
        Me.seckaldirmenu.Name = "seckaldirmenu"
        '
        'tumunusecmenu
        '
        Me.tumunusecmenu.Caption = "Tümünü Seç"
        Me.tumunusecmenu.Glyph = CType(resources.GetObject("tumunusecmenu.Glyph"), System.Drawing.Image)
        Me.tumunusecmenu.Id = 120
        Me.tumunusecmenu.LargeGlyph = CType(resources.GetObject("tumunusecmenu.LargeGlyph"), System.Drawing.Image)
        Me.tumunusecmenu.Name = "tumunusecmenu"
        '
        'tumseckaldirmenu
        '
        Me.tumseckaldirmenu.Caption = "Tüm Seçimi Kaldır"
        Me.tumseckaldirmenu.Glyph = CType(resources.GetObject("tumseckaldirmenu.Glyph"), System.Drawing.Image)
        Me.tumseckaldirmenu.Id = 121
        Me.tumseckaldirmenu.LargeGlyph = CType(resources.GetObject("tumseckaldirmenu.LargeGlyph"), System.Drawing.Image)
        Me.tumseckaldirmenu.Name = "tumseckaldirmenu"
        '
        'efaturaolansecmenu
        '
        Me.efaturaolansecmenu.Caption = "E-Fatura Olanları Seç"
        Me.efaturaolansecmenu.Glyph = CType(resources.GetObject("efaturaolansecmenu.Glyph"), System.Drawing.Image)
        Me.efaturaolansecmenu.Id = 122
        Me.efaturaolansecmenu.LargeGlyph = CType(resources.GetObject("efaturaolansecmenu.LargeGlyph"), System.Drawing.Image)
        Me.efaturaolansecmenu.Name = "efaturaolansecmenu"
        '
        'efaturaolmayansecmenu
        '
        Me.efaturaolmayansecmenu.Caption = "E-Fatura Olmayanları Seç"
        Me.efaturaolmayansecmenu.Glyph = CType(resources.GetObject("efaturaolmayansecmenu.Glyph"), System.Drawing.Image)
        Me.efaturaolmayansecmenu.Id = 123
        Me.efaturaolmayansecmenu.Name = "efaturaolmayansecmenu"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "Logo Xml Kaydet"
        Me.BarButtonItem31.Id = 124
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'listeyazmenu
        '
        Me.listeyazmenu.Caption = "Liste Yazdır"
        Me.listeyazmenu.Glyph = CType(resources.GetObject("listeyazmenu.Glyph"), System.Drawing.Image)
        Me.listeyazmenu.Id = 125
        Me.listeyazmenu.LargeGlyph = CType(resources.GetObject("listeyazmenu.LargeGlyph"), System.Drawing.Image)
        Me.listeyazmenu.Name = "listeyazmenu"
        '
        'yenilemenu
        '
        Me.yenilemenu.Caption = "Yenile"
        Me.yenilemenu.Glyph = CType(resources.GetObject("yenilemenu.Glyph"), System.Drawing.Image)
        Me.yenilemenu.Id = 126
        Me.yenilemenu.LargeGlyph = CType(resources.GetObject("yenilemenu.LargeGlyph"), System.Drawing.Image)
        Me.yenilemenu.Name = "yenilemenu"
        '
        'exelkaydetmenu
        '
        Me.exelkaydetmenu.Caption = "Exel"
        Me.exelkaydetmenu.Glyph = CType(resources.GetObject("exelkaydetmenu.Glyph"), System.Drawing.Image)
        Me.exelkaydetmenu.Id = 127
        Me.exelkaydetmenu.LargeGlyph = CType(resources.GetObject("exelkaydetmenu.LargeGlyph"), System.Drawing.Image)
        Me.exelkaydetmenu.Name = "exelkaydetmenu"
        '
        'pdfkaydetmenu
        '
        Me.pdfkaydetmenu.Caption = "Pdf"
        Me.pdfkaydetmenu.Glyph = CType(resources.GetObject("pdfkaydetmenu.Glyph"), System.Drawing.Image)
        Me.pdfkaydetmenu.Id = 128
        Me.pdfkaydetmenu.LargeGlyph = CType(resources.GetObject("pdfkaydetmenu.LargeGlyph"), System.Drawing.Image)
        Me.pdfkaydetmenu.Name = "pdfkaydetmenu"
        '
        'htmlkaydetmenu
        '
        Me.htmlkaydetmenu.Caption = "Html"
        Me.htmlkaydetmenu.Glyph = CType(resources.GetObject("htmlkaydetmenu.Glyph"), System.Drawing.Image)
        Me.htmlkaydetmenu.Id = 129
        Me.htmlkaydetmenu.LargeGlyph = CType(resources.GetObject("htmlkaydetmenu.LargeGlyph"), System.Drawing.Image)
        Me.htmlkaydetmenu.Name = "htmlkaydetmenu"
        '
        'textkaydetmenu
        '
        Me.textkaydetmenu.Caption = "Text"
        Me.textkaydetmenu.Glyph = CType(resources.GetObject("textkaydetmenu.Glyph"), System.Drawing.Image)
        Me.textkaydetmenu.Id = 130
        Me.textkaydetmenu.LargeGlyph = CType(resources.GetObject("textkaydetmenu.LargeGlyph"), System.Drawing.Image)
        Me.textkaydetmenu.Name = "textkaydetmenu"
        '
        'rtfkatdetmenu
        '
        Me.rtfkatdetmenu.Caption = "Rtf"
        Me.rtfkatdetmenu.Glyph = CType(resources.GetObject("rtfkatdetmenu.Glyph"), System.Drawing.Image)
        Me.rtfkatdetmenu.Id = 131
        Me.rtfkatdetmenu.LargeGlyph = CType(resources.GetObject("rtfkatdetmenu.LargeGlyph"), System.Drawing.Image)
        Me.rtfkatdetmenu.Name = "rtfkatdetmenu"
        '
        'silmenu
        '
        Me.silmenu.Caption = "Sil"
        Me.silmenu.Glyph = CType(resources.GetObject("silmenu.Glyph"), System.Drawing.Image)
        Me.silmenu.Id = 132
        Me.silmenu.LargeGlyph = CType(resources.GetObject("silmenu.LargeGlyph"), System.Drawing.Image)
        Me.silmenu.Name = "silmenu"
        '
        'hatadetaytekmenu
        '
        Me.hatadetaytekmenu.Caption = "Hata Detayları"
        Me.hatadetaytekmenu.Glyph = CType(resources.GetObject("hatadetaytekmenu.Glyph"), System.Drawing.Image)
        Me.hatadetaytekmenu.Id = 133
        Me.hatadetaytekmenu.LargeGlyph = CType(resources.GetObject("hatadetaytekmenu.LargeGlyph"), System.Drawing.Image)
        Me.hatadetaytekmenu.Name = "hatadetaytekmenu"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "Hata Detayları"
        Me.BarSubItem7.Glyph = CType(resources.GetObject("BarSubItem7.Glyph"), System.Drawing.Image)
        Me.BarSubItem7.Id = 135
        Me.BarSubItem7.LargeGlyph = CType(resources.GetObject("BarSubItem7.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'hatatumumenu
        '
        Me.hatatumumenu.Caption = "Tümü"
        Me.hatatumumenu.GroupIndex = 100
        Me.hatatumumenu.Id = 136
        Me.hatatumumenu.Name = "hatatumumenu"
        '
        'hatamenucari
        '
        Me.hatamenucari.Caption = "Cari"
        Me.hatamenucari.Id = 137
        Me.hatamenucari.Name = "hatamenucari"
        '
        'hatamenuticislgrup
        '
        Me.hatamenuticislgrup.Caption = "Ticari İşlem Grupları"
        Me.hatamenuticislgrup.Id = 138
        Me.hatamenuticislgrup.Name = "hatamenuticislgrup"
        '
        'hatamenuodemeplan
        '
        Me.hatamenuodemeplan.Caption = "Ödeme Planları"
        Me.hatamenuodemeplan.Id = 139
        Me.hatamenuodemeplan.Name = "hatamenuodemeplan"
        '
        'hatamenusatiseleman
        '
        Me.hatamenusatiseleman.Caption = "Satış Elemanı"
        Me.hatamenusatiseleman.Id = 140
        Me.hatamenusatiseleman.Name = "hatamenusatiseleman"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Caption = "BarToolbarsListItem1"
        Me.BarToolbarsListItem1.Id = 141
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'hatamenusatir
        '
        Me.hatamenusatir.Caption = "Satır Haraket"
        Me.hatamenusatir.Id = 142
        Me.hatamenusatir.Name = "hatamenusatir"
        '
        'hatamenubirim
        '
        Me.hatamenubirim.Caption = "Birim"
        Me.hatamenubirim.Id = 143
        Me.hatamenubirim.Name = "hatamenubirim"
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Seçenekler"
        Me.BarLargeButtonItem2.Glyph = CType(resources.GetObject("BarLargeButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.Id = 144
        Me.BarLargeButtonItem2.LargeGlyph = CType(resources.GetObject("BarLargeButtonItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        '
        'hatamenuisyrambar
        '
        Me.hatamenuisyrambar.Caption = "İşyeri/Ambar Hataları"
        Me.hatamenuisyrambar.GroupIndex = 100
        Me.hatamenuisyrambar.Id = 145
        Me.hatamenuisyrambar.Name = "hatamenuisyrambar"
        '
        'BarSubItem8
        '
        Me.BarSubItem8.Caption = "Menu"
        Me.BarSubItem8.Id = 146
        Me.BarSubItem8.Name = "BarSubItem8"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Fatura hataları"
        Me.BarButtonItem1.Glyph = CType(resources.GetObject("BarButtonItem1.Glyph"), System.Drawing.Image)
        Me.BarButtonItem1.Id = 147
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'stokmenusec
        '
        Me.stokmenusec.Caption = "Seç"
        Me.stokmenusec.Glyph = CType(resources.GetObject("stokmenusec.Glyph"), System.Drawing.Image)
        Me.stokmenusec.Id = 153
        Me.stokmenusec.Name = "stokmenusec"
        '
        'stokmenutumsec
        '
        Me.stokmenutumsec.Caption = "Hepsini Seç"
        Me.stokmenutumsec.Glyph = CType(resources.GetObject("stokmenutumsec.Glyph"), System.Drawing.Image)
        Me.stokmenutumsec.Id = 154
        Me.stokmenutumsec.LargeGlyph = CType(resources.GetObject("stokmenutumsec.LargeGlyph"), System.Drawing.Image)
        Me.stokmenutumsec.Name = "stokmenutumsec"
        '
        'stokmenulogodaolmayan
        '
        Me.stokmenulogodaolmayan.Caption = "Logo'da Olmayanları Seç"
        Me.stokmenulogodaolmayan.Glyph = CType(resources.GetObject("stokmenulogodaolmayan.Glyph"), System.Drawing.Image)
        Me.stokmenulogodaolmayan.Id = 155
        Me.stokmenulogodaolmayan.Name = "stokmenulogodaolmayan"
        '
        'stokmanuseckaldir
        '
        Me.stokmanuseckaldir.Caption = "Seçimi Kaldır"
        Me.stokmanuseckaldir.Glyph = CType(resources.GetObject("stokmanuseckaldir.Glyph"), System.Drawing.Image)
        Me.stokmanuseckaldir.Id = 156
        Me.stokmanuseckaldir.LargeGlyph = CType(resources.GetObject("stokmanuseckaldir.LargeGlyph"), System.Drawing.Image)
        Me.stokmanuseckaldir.Name = "stokmanuseckaldir"
        '
        'stokmenutumseckaldir
        '
        Me.stokmenutumseckaldir.Caption = "Tüm Seçimi Kaldır"
        Me.stokmenutumseckaldir.Glyph = CType(resources.GetObject("stokmenutumseckaldir.Glyph"), System.Drawing.Image)
        Me.stokmenutumseckaldir.Id = 157
        Me.stokmenutumseckaldir.LargeGlyph = CType(resources.GetObject("stokmenutumseckaldir.LargeGlyph"), System.Drawing.Image)
        Me.stokmenutumseckaldir.Name = "stokmenutumseckaldir"
        '
        'Stokmenulogodaolmyanlargoster
        '
        Me.Stokmenulogodaolmyanlargoster.Caption = "Logo'da Olmayanları Göster"
        Me.Stokmenulogodaolmyanlargoster.Glyph = CType(resources.GetObject("Stokmenulogodaolmyanlargoster.Glyph"), System.Drawing.Image)
        Me.Stokmenulogodaolmyanlargoster.Id = 158
        Me.Stokmenulogodaolmyanlargoster.LargeGlyph = CType(resources.GetObject("Stokmenulogodaolmyanlargoster.LargeGlyph"), System.Drawing.Image)
        Me.Stokmenulogodaolmyanlargoster.Name = "Stokmenulogodaolmyanlargoster"
        '
        'stokmenutumunugoster
        '
        Me.stokmenutumunugoster.Caption = "Tümünü Göster"
        Me.stokmenutumunugoster.Glyph = CType(resources.GetObject("stokmenutumunugoster.Glyph"), System.Drawing.Image)
        Me.stokmenutumunugoster.Id = 159
        Me.stokmenutumunugoster.LargeGlyph = CType(resources.GetObject("stokmenutumunugoster.LargeGlyph"), System.Drawing.Image)
        Me.stokmenutumunugoster.Name = "stokmenutumunugoster"
        '
        'stokmenuyazdir
        '
        Me.stokmenuyazdir.Caption = "Liste Yazdır"
        Me.stokmenuyazdir.Glyph = CType(resources.GetObject("stokmenuyazdir.Glyph"), System.Drawing.Image)
        Me.stokmenuyazdir.Id = 160
        Me.stokmenuyazdir.LargeGlyph = CType(resources.GetObject("stokmenuyazdir.LargeGlyph"), System.Drawing.Image)
        Me.stokmenuyazdir.Name = "stokmenuyazdir"
        '
        'stokmenusil
        '
        Me.stokmenusil.Caption = "Sil"
        Me.stokmenusil.Glyph = CType(resources.GetObject("stokmenusil.Glyph"), System.Drawing.Image)
        Me.stokmenusil.Id = 161
        Me.stokmenusil.LargeGlyph = CType(resources.GetObject("stokmenusil.LargeGlyph"), System.Drawing.Image)
        Me.stokmenusil.Name = "stokmenusil"
        '
        'stokmenustokhatalari
        '
        Me.stokmenustokhatalari.Caption = "Hatalar"
        Me.stokmenustokhatalari.Glyph = CType(resources.GetObject("stokmenustokhatalari.Glyph"), System.Drawing.Image)
        Me.stokmenustokhatalari.Id = 162
        Me.stokmenustokhatalari.LargeGlyph = CType(resources.GetObject("stokmenustokhatalari.LargeGlyph"), System.Drawing.Image)
        Me.stokmenustokhatalari.Name = "stokmenustokhatalari"
        '
        'stokmenuyenile
        '
        Me.stokmenuyenile.Caption = "Yenile"
        Me.stokmenuyenile.Glyph = CType(resources.GetObject("stokmenuyenile.Glyph"), System.Drawing.Image)
        Me.stokmenuyenile.Id = 163
        Me.stokmenuyenile.LargeGlyph = CType(resources.GetObject("stokmenuyenile.LargeGlyph"), System.Drawing.Image)
        Me.stokmenuyenile.Name = "stokmenuyenile"
        '
        'stokmenuxmlkaydet
        '
        Me.stokmenuxmlkaydet.Caption = "Logo Xml kaydet"
        Me.stokmenuxmlkaydet.Glyph = CType(resources.GetObject("stokmenuxmlkaydet.Glyph"), System.Drawing.Image)
        Me.stokmenuxmlkaydet.Id = 164
        Me.stokmenuxmlkaydet.LargeGlyph = CType(resources.GetObject("stokmenuxmlkaydet.LargeGlyph"), System.Drawing.Image)
        Me.stokmenuxmlkaydet.Name = "stokmenuxmlkaydet"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Kullanımda", "Kullanım Dışı"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'RepositoryItemTreeListLookUpEdit1
        '
        Me.RepositoryItemTreeListLookUpEdit1.AutoHeight = False
        Me.RepositoryItemTreeListLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTreeListLookUpEdit1.Name = "RepositoryItemTreeListLookUpEdit1"
        Me.RepositoryItemTreeListLookUpEdit1.TreeList = Me.TreeList1
        '
        'TreeList1
        '
        Me.TreeList1.Location = New System.Drawing.Point(0, 0)
        Me.TreeList1.Name = "TreeList1"
        Me.TreeList1.OptionsBehavior.EnableFiltering = True
        Me.TreeList1.OptionsView.ShowIndentAsRowStyle = True
        Me.TreeList1.Size = New System.Drawing.Size(400, 200)
        Me.TreeList1.TabIndex = 0
        '
        'GridControl1
        '
        Me.GridControl1.AllowDrop = True
        Me.GridControl1.DataSource = Me.STOKBindingSource
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 65)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1, Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(989, 343)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'STOKBindingSource
        '
        Me.STOKBindingSource.DataMember = "STOK"
        Me.STOKBindingSource.DataSource = Me.FATURA
        '
        'FATURA
        '
        Me.FATURA.DataSetName = "FATURA"
        Me.FATURA.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView1
        '
        Me.GridView1.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridView1.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView1.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridView1.Appearance.Empty.Options.UseBackColor = True
        Me.GridView1.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite
        Me.GridView1.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GridView1.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView1.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView1.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GridView1.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GridView1.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView1.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView1.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(135, Byte), Integer))
        Me.GridView1.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GridView1.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer))
        Me.GridView1.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.GridView1.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView1.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView1.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GridView1.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView1.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.GridView1.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView1.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.GroupRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GridView1.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView1.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray
        Me.GridView1.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView1.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView1.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView1.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.OddRow.BackColor2 = System.Drawing.Color.White
        Me.GridView1.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.GridView1.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView1.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView1.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.GridView1.Appearance.Preview.Options.UseBackColor = True
        Me.GridView1.Appearance.Preview.Options.UseForeColor = True
        Me.GridView1.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.Row.Options.UseBackColor = True
        Me.GridView1.Appearance.Row.Options.UseForeColor = True
        Me.GridView1.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView1.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GridView1.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.GridView1.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView1.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView1.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.GridView1.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView1.ColumnPanelRowHeight = 27
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colREF, Me.GridColumn1, Me.colTIP, Me.colKODU, Me.colACK, Me.colGRUPKOD, Me.colKDV, Me.colSATKDV, Me.colIADKDV, Me.colBIRIMSET, Me.colBIRIM, Me.HATA, Me.colVAR})
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsFind.AllowFindPanel = False
        Me.GridView1.OptionsFind.HighlightFindResults = False
        Me.GridView1.OptionsFind.ShowClearButton = False
        Me.GridView1.OptionsFind.ShowCloseButton = False
        Me.GridView1.OptionsFind.ShowFindButton = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsMenu.ShowAutoFilterRowItem = False
        Me.GridView1.OptionsMenu.ShowDateTimeGroupIntervalItems = False
        Me.GridView1.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.GridView1.OptionsMenu.ShowSplitItem = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsPrint.AutoWidth = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowViewCaption = True
        Me.GridView1.OptionsView.WaitAnimationOptions = DevExpress.XtraEditors.WaitAnimationOptions.Panel
        Me.GridView1.RowHeight = 20
        Me.GridView1.ViewCaption = "STOK LİSTESİ"
        '
        'colID
        '
        Me.colID.AppearanceHeader.Options.UseTextOptions = True
        Me.colID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        Me.colID.OptionsColumn.ShowInCustomizationForm = False
        Me.colID.OptionsColumn.ShowInExpressionEditor = False
        Me.colID.Width = 33
        '
        'colREF
        '
        Me.colREF.AppearanceHeader.Options.UseTextOptions = True
        Me.colREF.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colREF.Caption = "REF"
        Me.colREF.FieldName = "REF"
        Me.colREF.Name = "colREF"
        Me.colREF.OptionsColumn.AllowEdit = False
        Me.colREF.OptionsColumn.ShowInCustomizationForm = False
        Me.colREF.OptionsColumn.ShowInExpressionEditor = False
        Me.colREF.Width = 48
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = " "
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn1.FieldName = "SEC"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 29
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit1.Tag = ""
        Me.RepositoryItemCheckEdit1.ValueChecked = "1"
        Me.RepositoryItemCheckEdit1.ValueGrayed = ""
        Me.RepositoryItemCheckEdit1.ValueUnchecked = "0"
        '
        'colTIP
        '
        Me.colTIP.AppearanceHeader.Options.UseTextOptions = True
        Me.colTIP.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTIP.Caption = "Türü"
        Me.colTIP.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.colTIP.FieldName = "TIP"
        Me.colTIP.Name = "colTIP"
        Me.colTIP.OptionsColumn.AllowEdit = False
        Me.colTIP.Visible = True
        Me.colTIP.VisibleIndex = 1
        Me.colTIP.Width = 137
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'colKODU
        '
        Me.colKODU.AppearanceHeader.Options.UseTextOptions = True
        Me.colKODU.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colKODU.Caption = "Kodu"
        Me.colKODU.FieldName = "KODU"
        Me.colKODU.Name = "colKODU"
        Me.colKODU.OptionsColumn.AllowEdit = False
        Me.colKODU.Visible = True
        Me.colKODU.VisibleIndex = 2
        Me.colKODU.Width = 179
        '
        'colACK
        '
        Me.colACK.AppearanceHeader.Options.UseTextOptions = True
        Me.colACK.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colACK.Caption = "Açıklaması"
        Me.colACK.FieldName = "ACK"
        Me.colACK.Name = "colACK"
        Me.colACK.OptionsColumn.AllowEdit = False
        Me.colACK.Visible = True
        Me.colACK.VisibleIndex = 3
        Me.colACK.Width = 211
        '
        'colGRUPKOD
        '
        Me.colGRUPKOD.AppearanceHeader.Options.UseTextOptions = True
        Me.colGRUPKOD.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGRUPKOD.Caption = "Grup Kodu"
        Me.colGRUPKOD.FieldName = "GRUPKOD"
        Me.colGRUPKOD.Name = "colGRUPKOD"
        Me.colGRUPKOD.OptionsColumn.AllowEdit = False
        Me.colGRUPKOD.Visible = True
        Me.colGRUPKOD.VisibleIndex = 4
        Me.colGRUPKOD.Width = 131
        '
        'colKDV
        '
        Me.colKDV.AppearanceHeader.Options.UseTextOptions = True
        Me.colKDV.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colKDV.Caption = "Kdv"
        Me.colKDV.FieldName = "KDV"
        Me.colKDV.Name = "colKDV"
        Me.colKDV.OptionsColumn.AllowEdit = False
        Me.colKDV.Visible = True
        Me.colKDV.VisibleIndex = 5
        Me.colKDV.Width = 44
        '
        'colSATKDV
        '
        Me.colSATKDV.AppearanceHeader.Options.UseTextOptions = True
        Me.colSATKDV.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colSATKDV.Caption = "Satış Kdv"
        Me.colSATKDV.FieldName = "SATKDV"
        Me.colSATKDV.Name = "colSATKDV"
        Me.colSATKDV.OptionsColumn.AllowEdit = False
        Me.colSATKDV.Visible = True
        Me.colSATKDV.VisibleIndex = 6
        Me.colSATKDV.Width = 66
        '
        'colIADKDV
        '
        Me.colIADKDV.AppearanceHeader.Options.UseTextOptions = True
        Me.colIADKDV.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colIADKDV.Caption = "İade Kdv"
        Me.colIADKDV.FieldName = "IADKDV"
        Me.colIADKDV.Name = "colIADKDV"
        Me.colIADKDV.OptionsColumn.AllowEdit = False
        Me.colIADKDV.Visible = True
        Me.colIADKDV.VisibleIndex = 7
        Me.colIADKDV.Width = 61
        '
        'colBIRIMSET
        '
        Me.colBIRIMSET.AppearanceHeader.Options.UseTextOptions = True
        Me.colBIRIMSET.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBIRIMSET.Caption = "Birim Seti"
        Me.colBIRIMSET.FieldName = "BIRIMSET"
        Me.colBIRIMSET.Name = "colBIRIMSET"
        Me.colBIRIMSET.OptionsColumn.AllowEdit = False
        Me.colBIRIMSET.Visible = True
        Me.colBIRIMSET.VisibleIndex = 8
        '
        'colBIRIM
        '
        Me.colBIRIM.AppearanceHeader.Options.UseTextOptions = True
        Me.colBIRIM.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBIRIM.Caption = "Ana Birimi"
        Me.colBIRIM.FieldName = "BIRIM"
        Me.colBIRIM.Name = "colBIRIM"
        Me.colBIRIM.OptionsColumn.AllowEdit = False
        Me.colBIRIM.Visible = True
        Me.colBIRIM.VisibleIndex = 9
        '
        'HATA
        '
        Me.HATA.AppearanceHeader.Options.UseTextOptions = True
        Me.HATA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.HATA.FieldName = "MLZHATA"
        Me.HATA.Name = "HATA"
        Me.HATA.OptionsColumn.AllowEdit = False
        Me.HATA.OptionsColumn.ShowInCustomizationForm = False
        Me.HATA.OptionsColumn.ShowInExpressionEditor = False
        '
        'colVAR
        '
        Me.colVAR.FieldName = "VAR"
        Me.colVAR.Name = "colVAR"
        Me.colVAR.OptionsColumn.ShowInCustomizationForm = False
        Me.colVAR.OptionsColumn.ShowInExpressionEditor = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenusec), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenutumsec), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenulogodaolmayan), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmanuseckaldir), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenutumseckaldir), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenusil, True), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenuxmlkaydet, True), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenustokhatalari), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenuyenile), New DevExpress.XtraBars.LinkPersistInfo(Me.stokmenuyazdir, True)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'jgstokaktarimform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 408)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "jgstokaktarimform"
        Me.ShowInTaskbar = False
        Me.Text = "STOK AKTARIM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kaydetpopmenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTreeListLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.STOKBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FATURA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
