<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTalraRelFautraAktarimi
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTalraRelFautraAktarimi))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.dtBaslangicTarihi = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.dtBitisTarihi = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.btnListele = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnAyarlar = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnXMLKaydet = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnCariKartlar = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnMalzemeler = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnHizmetler = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.btnDuzenlemeAcKapa = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemToggleSwitch1 = New DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.lblInfo = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem()
        Me.btnPopupTumunuIsaretle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPopupTumununIsaretiniKaldir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTumunuIsaretleGrup = New DevExpress.XtraBars.BarCheckItem()
        Me.btnTumununIsaretiniKaldirGrup = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.headerId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerSelected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerEINVOICE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.headerTRCODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerDATE_ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerFICHENO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerCLIENT_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerCLIENT_DEFINITION_ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerGROSSTOTAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerTOTALDISCOUNTS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerTOTALVAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerNETTOTAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.headerTRANSACTIONS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lineLINETYPE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineSTOCKCODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineSTOCKNAME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineAMOUNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineUNIT_CODE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.linePRICE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineDISCPER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineVAT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineVATAMNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineTOTAL = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lineExists = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemToggleSwitch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnListele, Me.btnAyarlar, Me.lblInfo, Me.dtBaslangicTarihi, Me.dtBitisTarihi, Me.BarListItem1, Me.btnXMLKaydet, Me.btnCariKartlar, Me.btnHizmetler, Me.btnMalzemeler, Me.btnDuzenlemeAcKapa, Me.btnPopupTumunuIsaretle, Me.btnPopupTumununIsaretiniKaldir, Me.btnTumunuIsaretleGrup, Me.btnTumununIsaretiniKaldirGrup})
        Me.BarManager1.MaxItemId = 22
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTimeEdit1, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemDateEdit3, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit5, Me.RepositoryItemTextEdit2, Me.RepositoryItemToggleSwitch1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.dtBaslangicTarihi, "", True, True, True, 107, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle Or DevExpress.XtraBars.BarLinkUserDefines.Width, Me.dtBitisTarihi, "", False, True, True, 109, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Caption), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListele, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAyarlar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnXMLKaydet, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnCariKartlar, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnMalzemeler, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHizmetler, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuzenlemeAcKapa, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.Text = "Tools"
        '
        'dtBaslangicTarihi
        '
        Me.dtBaslangicTarihi.Caption = "Başlangıç:"
        Me.dtBaslangicTarihi.Edit = Me.RepositoryItemDateEdit4
        Me.dtBaslangicTarihi.Id = 9
        Me.dtBaslangicTarihi.Name = "dtBaslangicTarihi"
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        '
        'dtBitisTarihi
        '
        Me.dtBitisTarihi.Caption = "Bitiş:"
        Me.dtBitisTarihi.Edit = Me.RepositoryItemDateEdit5
        Me.dtBitisTarihi.Id = 10
        Me.dtBitisTarihi.Name = "dtBitisTarihi"
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        '
        'btnListele
        '
        Me.btnListele.Caption = "Listele"
        Me.btnListele.Glyph = CType(resources.GetObject("btnListele.Glyph"), System.Drawing.Image)
        Me.btnListele.Id = 0
        Me.btnListele.MinSize = New System.Drawing.Size(70, 0)
        Me.btnListele.Name = "btnListele"
        '
        'btnAyarlar
        '
        Me.btnAyarlar.Caption = "Ayarlar"
        Me.btnAyarlar.Glyph = CType(resources.GetObject("btnAyarlar.Glyph"), System.Drawing.Image)
        Me.btnAyarlar.Id = 1
        Me.btnAyarlar.MinSize = New System.Drawing.Size(70, 0)
        Me.btnAyarlar.Name = "btnAyarlar"
        '
        'btnXMLKaydet
        '
        Me.btnXMLKaydet.Caption = "XML Kaydet"
        Me.btnXMLKaydet.Enabled = False
        Me.btnXMLKaydet.Glyph = CType(resources.GetObject("btnXMLKaydet.Glyph"), System.Drawing.Image)
        Me.btnXMLKaydet.Id = 12
        Me.btnXMLKaydet.Name = "btnXMLKaydet"
        '
        'btnCariKartlar
        '
        Me.btnCariKartlar.Caption = "Cari Kartlar"
        Me.btnCariKartlar.Enabled = False
        Me.btnCariKartlar.Glyph = CType(resources.GetObject("btnCariKartlar.Glyph"), System.Drawing.Image)
        Me.btnCariKartlar.Id = 13
        Me.btnCariKartlar.Name = "btnCariKartlar"
        Me.btnCariKartlar.Size = New System.Drawing.Size(65, 0)
        '
        'btnMalzemeler
        '
        Me.btnMalzemeler.Caption = "Malzemeler"
        Me.btnMalzemeler.Enabled = False
        Me.btnMalzemeler.Glyph = CType(resources.GetObject("btnMalzemeler.Glyph"), System.Drawing.Image)
        Me.btnMalzemeler.Id = 15
        Me.btnMalzemeler.Name = "btnMalzemeler"
        Me.btnMalzemeler.Size = New System.Drawing.Size(65, 0)
        '
        'btnHizmetler
        '
        Me.btnHizmetler.Caption = "Hizmetler"
        Me.btnHizmetler.Enabled = False
        Me.btnHizmetler.Glyph = CType(resources.GetObject("btnHizmetler.Glyph"), System.Drawing.Image)
        Me.btnHizmetler.Id = 14
        Me.btnHizmetler.Name = "btnHizmetler"
        Me.btnHizmetler.Size = New System.Drawing.Size(65, 0)
        '
        'btnDuzenlemeAcKapa
        '
        Me.btnDuzenlemeAcKapa.Caption = "Düzenleme: Kapalı"
        Me.btnDuzenlemeAcKapa.Edit = Me.RepositoryItemToggleSwitch1
        Me.btnDuzenlemeAcKapa.Enabled = False
        Me.btnDuzenlemeAcKapa.Id = 17
        Me.btnDuzenlemeAcKapa.Name = "btnDuzenlemeAcKapa"
        '
        'RepositoryItemToggleSwitch1
        '
        Me.RepositoryItemToggleSwitch1.AutoHeight = False
        Me.RepositoryItemToggleSwitch1.Name = "RepositoryItemToggleSwitch1"
        Me.RepositoryItemToggleSwitch1.OffText = "Off"
        Me.RepositoryItemToggleSwitch1.OnText = "On"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblInfo)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'lblInfo
        '
        Me.lblInfo.Caption = "Contoso Bilişim"
        Me.lblInfo.Id = 2
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlTop.Size = New System.Drawing.Size(1356, 78)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 804)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1356, 34)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 78)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 726)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1356, 78)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 726)
        '
        'BarListItem1
        '
        Me.BarListItem1.Caption = "XML Kaydet"
        Me.BarListItem1.Id = 11
        Me.BarListItem1.Name = "BarListItem1"
        '
        'btnPopupTumunuIsaretle
        '
        Me.btnPopupTumunuIsaretle.Caption = "Tümünü İşaretle"
        Me.btnPopupTumunuIsaretle.Glyph = CType(resources.GetObject("btnPopupTumunuIsaretle.Glyph"), System.Drawing.Image)
        Me.btnPopupTumunuIsaretle.Id = 18
        Me.btnPopupTumunuIsaretle.LargeGlyph = CType(resources.GetObject("btnPopupTumunuIsaretle.LargeGlyph"), System.Drawing.Image)
        Me.btnPopupTumunuIsaretle.Name = "btnPopupTumunuIsaretle"
        '
        'btnPopupTumununIsaretiniKaldir
        '
        Me.btnPopupTumununIsaretiniKaldir.Caption = "Tümünün İşaretini Kaldır"
        Me.btnPopupTumununIsaretiniKaldir.Glyph = CType(resources.GetObject("btnPopupTumununIsaretiniKaldir.Glyph"), System.Drawing.Image)
        Me.btnPopupTumununIsaretiniKaldir.Id = 19
        Me.btnPopupTumununIsaretiniKaldir.LargeGlyph = CType(resources.GetObject("btnPopupTumununIsaretiniKaldir.LargeGlyph"), System.Drawing.Image)
        Me.btnPopupTumununIsaretiniKaldir.Name = "btnPopupTumununIsaretiniKaldir"
        '
        'btnTumunuIsaretleGrup
        '
        Me.btnTumunuIsaretleGrup.Caption = "Tümünü İşaretle [Grup]"
        Me.btnTumunuIsaretleGrup.Glyph = CType(resources.GetObject("btnTumunuIsaretleGrup.Glyph"), System.Drawing.Image)
        Me.btnTumunuIsaretleGrup.Id = 20
        Me.btnTumunuIsaretleGrup.LargeGlyph = CType(resources.GetObject("btnTumunuIsaretleGrup.LargeGlyph"), System.Drawing.Image)
        Me.btnTumunuIsaretleGrup.Name = "btnTumunuIsaretleGrup"
        '
        'btnTumununIsaretiniKaldirGrup
        '
        Me.btnTumununIsaretiniKaldirGrup.Caption = "Tümünün İşaretini Kaldır [Grup]"
        Me.btnTumununIsaretiniKaldirGrup.Glyph = CType(resources.GetObject("btnTumununIsaretiniKaldirGrup.Glyph"), System.Drawing.Image)
        Me.btnTumununIsaretiniKaldirGrup.Id = 21
        Me.btnTumununIsaretiniKaldirGrup.LargeGlyph = CType(resources.GetObject("btnTumununIsaretiniKaldirGrup.LargeGlyph"), System.Drawing.Image)
        Me.btnTumununIsaretiniKaldirGrup.Name = "btnTumununIsaretiniKaldirGrup"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 78)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1356, 726)
        Me.SplitContainerControl1.SplitterPosition = 365
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GridControl1.MenuManager = Me.BarManager1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(1356, 365)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.headerId, Me.headerSelected, Me.headerEINVOICE, Me.headerTRCODE, Me.headerDATE_, Me.headerFICHENO, Me.headerCLIENT_CODE, Me.headerCLIENT_DEFINITION_, Me.headerGROSSTOTAL, Me.headerTOTALDISCOUNTS, Me.headerTOTALVAL, Me.headerNETTOTAL, Me.headerTRANSACTIONS})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupCount = 1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.headerTRCODE, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'headerId
        '
        Me.headerId.AppearanceCell.Options.UseTextOptions = True
        Me.headerId.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerId.AppearanceHeader.Options.UseTextOptions = True
        Me.headerId.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerId.Caption = "Id"
        Me.headerId.FieldName = "Id"
        Me.headerId.Name = "headerId"
        '
        'headerSelected
        '
        Me.headerSelected.AppearanceCell.Options.UseTextOptions = True
        Me.headerSelected.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerSelected.AppearanceHeader.Options.UseTextOptions = True
        Me.headerSelected.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerSelected.Caption = "SEÇ"
        Me.headerSelected.FieldName = "Selected"
        Me.headerSelected.MaxWidth = 50
        Me.headerSelected.MinWidth = 50
        Me.headerSelected.Name = "headerSelected"
        Me.headerSelected.Visible = True
        Me.headerSelected.VisibleIndex = 0
        Me.headerSelected.Width = 71
        '
        'headerEINVOICE
        '
        Me.headerEINVOICE.AppearanceCell.Options.UseTextOptions = True
        Me.headerEINVOICE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerEINVOICE.AppearanceHeader.Options.UseTextOptions = True
        Me.headerEINVOICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerEINVOICE.Caption = "E-FATURA"
        Me.headerEINVOICE.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.headerEINVOICE.DisplayFormat.FormatString = "Boolean"
        Me.headerEINVOICE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.headerEINVOICE.FieldName = "EINVOICE"
        Me.headerEINVOICE.MaxWidth = 75
        Me.headerEINVOICE.MinWidth = 75
        Me.headerEINVOICE.Name = "headerEINVOICE"
        Me.headerEINVOICE.OptionsColumn.AllowEdit = False
        Me.headerEINVOICE.Visible = True
        Me.headerEINVOICE.VisibleIndex = 1
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.ValueChecked = CType(1, Short)
        Me.RepositoryItemCheckEdit1.ValueGrayed = CType(0, Short)
        Me.RepositoryItemCheckEdit1.ValueUnchecked = CType(0, Short)
        '
        'headerTRCODE
        '
        Me.headerTRCODE.AppearanceHeader.Options.UseTextOptions = True
        Me.headerTRCODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerTRCODE.Caption = "Fatura Türü"
        Me.headerTRCODE.FieldName = "TRCODE"
        Me.headerTRCODE.Name = "headerTRCODE"
        Me.headerTRCODE.Visible = True
        Me.headerTRCODE.VisibleIndex = 1
        '
        'headerDATE_
        '
        Me.headerDATE_.AppearanceCell.Options.UseTextOptions = True
        Me.headerDATE_.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerDATE_.AppearanceHeader.Options.UseTextOptions = True
        Me.headerDATE_.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerDATE_.Caption = "TARİH"
        Me.headerDATE_.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.headerDATE_.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.headerDATE_.FieldName = "DATE_"
        Me.headerDATE_.MaxWidth = 120
        Me.headerDATE_.Name = "headerDATE_"
        Me.headerDATE_.Visible = True
        Me.headerDATE_.VisibleIndex = 2
        Me.headerDATE_.Width = 120
        '
        'headerFICHENO
        '
        Me.headerFICHENO.AppearanceCell.Options.UseTextOptions = True
        Me.headerFICHENO.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerFICHENO.AppearanceHeader.Options.UseTextOptions = True
        Me.headerFICHENO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerFICHENO.Caption = "FATURA NO"
        Me.headerFICHENO.FieldName = "FICHENO"
        Me.headerFICHENO.Name = "headerFICHENO"
        Me.headerFICHENO.Visible = True
        Me.headerFICHENO.VisibleIndex = 3
        Me.headerFICHENO.Width = 150
        '
        'headerCLIENT_CODE
        '
        Me.headerCLIENT_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.headerCLIENT_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerCLIENT_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.headerCLIENT_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerCLIENT_CODE.Caption = "CARİ KOD"
        Me.headerCLIENT_CODE.FieldName = "CLIENT.CODE"
        Me.headerCLIENT_CODE.Name = "headerCLIENT_CODE"
        Me.headerCLIENT_CODE.Visible = True
        Me.headerCLIENT_CODE.VisibleIndex = 4
        Me.headerCLIENT_CODE.Width = 150
        '
        'headerCLIENT_DEFINITION_
        '
        Me.headerCLIENT_DEFINITION_.AppearanceHeader.Options.UseTextOptions = True
        Me.headerCLIENT_DEFINITION_.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerCLIENT_DEFINITION_.Caption = "AÇIKLAMA"
        Me.headerCLIENT_DEFINITION_.FieldName = "CLIENT.DEFINITION_"
        Me.headerCLIENT_DEFINITION_.Name = "headerCLIENT_DEFINITION_"
        Me.headerCLIENT_DEFINITION_.Visible = True
        Me.headerCLIENT_DEFINITION_.VisibleIndex = 5
        '
        'headerGROSSTOTAL
        '
        Me.headerGROSSTOTAL.AppearanceCell.Options.UseTextOptions = True
        Me.headerGROSSTOTAL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.headerGROSSTOTAL.AppearanceHeader.Options.UseTextOptions = True
        Me.headerGROSSTOTAL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerGROSSTOTAL.Caption = "TOPLAM TUTAR"
        Me.headerGROSSTOTAL.FieldName = "GROSSTOTAL"
        Me.headerGROSSTOTAL.MaxWidth = 120
        Me.headerGROSSTOTAL.Name = "headerGROSSTOTAL"
        Me.headerGROSSTOTAL.Visible = True
        Me.headerGROSSTOTAL.VisibleIndex = 6
        '
        'headerTOTALDISCOUNTS
        '
        Me.headerTOTALDISCOUNTS.AppearanceCell.Options.UseTextOptions = True
        Me.headerTOTALDISCOUNTS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.headerTOTALDISCOUNTS.AppearanceHeader.Options.UseTextOptions = True
        Me.headerTOTALDISCOUNTS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerTOTALDISCOUNTS.Caption = "TOPLAM İNDİRİM"
        Me.headerTOTALDISCOUNTS.FieldName = "TOTALDISCOUNTS"
        Me.headerTOTALDISCOUNTS.MaxWidth = 120
        Me.headerTOTALDISCOUNTS.Name = "headerTOTALDISCOUNTS"
        Me.headerTOTALDISCOUNTS.Visible = True
        Me.headerTOTALDISCOUNTS.VisibleIndex = 7
        '
        'headerTOTALVAL
        '
        Me.headerTOTALVAL.AppearanceCell.Options.UseTextOptions = True
        Me.headerTOTALVAL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.headerTOTALVAL.AppearanceHeader.Options.UseTextOptions = True
        Me.headerTOTALVAL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerTOTALVAL.Caption = "TOPLAM KDV"
        Me.headerTOTALVAL.FieldName = "TOTALVAT"
        Me.headerTOTALVAL.MaxWidth = 120
        Me.headerTOTALVAL.Name = "headerTOTALVAL"
        Me.headerTOTALVAL.Visible = True
        Me.headerTOTALVAL.VisibleIndex = 8
        Me.headerTOTALVAL.Width = 120
        '
        'headerNETTOTAL
        '
        Me.headerNETTOTAL.AppearanceCell.Options.UseTextOptions = True
        Me.headerNETTOTAL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.headerNETTOTAL.AppearanceHeader.Options.UseTextOptions = True
        Me.headerNETTOTAL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerNETTOTAL.Caption = "NET TUTAR"
        Me.headerNETTOTAL.FieldName = "NETTOTAL"
        Me.headerNETTOTAL.MaxWidth = 120
        Me.headerNETTOTAL.Name = "headerNETTOTAL"
        Me.headerNETTOTAL.Visible = True
        Me.headerNETTOTAL.VisibleIndex = 9
        Me.headerNETTOTAL.Width = 120
        '
        'headerTRANSACTIONS
        '
        Me.headerTRANSACTIONS.AppearanceCell.Options.UseTextOptions = True
        Me.headerTRANSACTIONS.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerTRANSACTIONS.AppearanceHeader.Options.UseTextOptions = True
        Me.headerTRANSACTIONS.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.headerTRANSACTIONS.Caption = "TRANSACTIONS"
        Me.headerTRANSACTIONS.FieldName = "TRANSACTIONS"
        Me.headerTRANSACTIONS.Name = "headerTRANSACTIONS"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GridControl2.MenuManager = Me.BarManager1
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1356, 355)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.lineLINETYPE, Me.lineSTOCKCODE, Me.lineSTOCKNAME, Me.lineAMOUNT, Me.lineUNIT_CODE, Me.linePRICE, Me.lineDISCPER, Me.lineVAT, Me.lineVATAMNT, Me.lineTOTAL, Me.lineExists, Me.GridColumn1})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridView2.OptionsCustomization.AllowSort = False
        Me.GridView2.OptionsView.AllowHtmlDrawGroups = False
        Me.GridView2.OptionsView.ShowDetailButtons = False
        Me.GridView2.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'lineLINETYPE
        '
        Me.lineLINETYPE.AppearanceCell.Options.UseTextOptions = True
        Me.lineLINETYPE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineLINETYPE.AppearanceHeader.Options.UseTextOptions = True
        Me.lineLINETYPE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineLINETYPE.Caption = "TÜR"
        Me.lineLINETYPE.FieldName = "LINETYPE"
        Me.lineLINETYPE.Name = "lineLINETYPE"
        Me.lineLINETYPE.OptionsColumn.AllowEdit = False
        Me.lineLINETYPE.Visible = True
        Me.lineLINETYPE.VisibleIndex = 0
        '
        'lineSTOCKCODE
        '
        Me.lineSTOCKCODE.AppearanceCell.Options.UseTextOptions = True
        Me.lineSTOCKCODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineSTOCKCODE.AppearanceHeader.Options.UseTextOptions = True
        Me.lineSTOCKCODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineSTOCKCODE.Caption = "STOK KODU"
        Me.lineSTOCKCODE.FieldName = "STOCKCODE"
        Me.lineSTOCKCODE.Name = "lineSTOCKCODE"
        Me.lineSTOCKCODE.OptionsColumn.AllowEdit = False
        Me.lineSTOCKCODE.Visible = True
        Me.lineSTOCKCODE.VisibleIndex = 1
        '
        'lineSTOCKNAME
        '
        Me.lineSTOCKNAME.AppearanceHeader.Options.UseTextOptions = True
        Me.lineSTOCKNAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineSTOCKNAME.Caption = "AÇIKLAMA"
        Me.lineSTOCKNAME.FieldName = "STOCKNAME"
        Me.lineSTOCKNAME.Name = "lineSTOCKNAME"
        Me.lineSTOCKNAME.OptionsColumn.AllowEdit = False
        Me.lineSTOCKNAME.Visible = True
        Me.lineSTOCKNAME.VisibleIndex = 2
        '
        'lineAMOUNT
        '
        Me.lineAMOUNT.AppearanceCell.Options.UseTextOptions = True
        Me.lineAMOUNT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lineAMOUNT.AppearanceHeader.Options.UseTextOptions = True
        Me.lineAMOUNT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineAMOUNT.Caption = "MİKTAR"
        Me.lineAMOUNT.FieldName = "AMOUNT"
        Me.lineAMOUNT.Name = "lineAMOUNT"
        Me.lineAMOUNT.OptionsColumn.AllowEdit = False
        Me.lineAMOUNT.Visible = True
        Me.lineAMOUNT.VisibleIndex = 3
        '
        'lineUNIT_CODE
        '
        Me.lineUNIT_CODE.AppearanceCell.Options.UseTextOptions = True
        Me.lineUNIT_CODE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineUNIT_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.lineUNIT_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineUNIT_CODE.Caption = "BİRİM"
        Me.lineUNIT_CODE.FieldName = "UNIT_CODE"
        Me.lineUNIT_CODE.Name = "lineUNIT_CODE"
        Me.lineUNIT_CODE.Visible = True
        Me.lineUNIT_CODE.VisibleIndex = 4
        '
        'linePRICE
        '
        Me.linePRICE.AppearanceCell.Options.UseTextOptions = True
        Me.linePRICE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.linePRICE.AppearanceHeader.Options.UseTextOptions = True
        Me.linePRICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.linePRICE.Caption = "BİRİM FİYATI"
        Me.linePRICE.FieldName = "PRICE"
        Me.linePRICE.Name = "linePRICE"
        Me.linePRICE.OptionsColumn.AllowEdit = False
        Me.linePRICE.Visible = True
        Me.linePRICE.VisibleIndex = 5
        '
        'lineDISCPER
        '
        Me.lineDISCPER.AppearanceCell.Options.UseTextOptions = True
        Me.lineDISCPER.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineDISCPER.AppearanceHeader.Options.UseTextOptions = True
        Me.lineDISCPER.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineDISCPER.Caption = "%"
        Me.lineDISCPER.FieldName = "DISCPER"
        Me.lineDISCPER.Name = "lineDISCPER"
        Me.lineDISCPER.OptionsColumn.AllowEdit = False
        Me.lineDISCPER.Visible = True
        Me.lineDISCPER.VisibleIndex = 6
        '
        'lineVAT
        '
        Me.lineVAT.AppearanceCell.Options.UseTextOptions = True
        Me.lineVAT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineVAT.AppearanceHeader.Options.UseTextOptions = True
        Me.lineVAT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineVAT.Caption = "KDV (%)"
        Me.lineVAT.FieldName = "VAT"
        Me.lineVAT.Name = "lineVAT"
        Me.lineVAT.OptionsColumn.AllowEdit = False
        Me.lineVAT.Visible = True
        Me.lineVAT.VisibleIndex = 7
        '
        'lineVATAMNT
        '
        Me.lineVATAMNT.AppearanceCell.Options.UseTextOptions = True
        Me.lineVATAMNT.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lineVATAMNT.AppearanceHeader.Options.UseTextOptions = True
        Me.lineVATAMNT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineVATAMNT.Caption = "KDV TUTARI"
        Me.lineVATAMNT.FieldName = "VATAMNT"
        Me.lineVATAMNT.Name = "lineVATAMNT"
        Me.lineVATAMNT.OptionsColumn.AllowEdit = False
        Me.lineVATAMNT.Visible = True
        Me.lineVATAMNT.VisibleIndex = 8
        '
        'lineTOTAL
        '
        Me.lineTOTAL.AppearanceCell.Options.UseTextOptions = True
        Me.lineTOTAL.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lineTOTAL.AppearanceHeader.Options.UseTextOptions = True
        Me.lineTOTAL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineTOTAL.Caption = "TUTAR"
        Me.lineTOTAL.FieldName = "TOTAL"
        Me.lineTOTAL.Name = "lineTOTAL"
        Me.lineTOTAL.OptionsColumn.AllowEdit = False
        Me.lineTOTAL.Visible = True
        Me.lineTOTAL.VisibleIndex = 9
        '
        'lineExists
        '
        Me.lineExists.AppearanceCell.Options.UseTextOptions = True
        Me.lineExists.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineExists.AppearanceHeader.Options.UseTextOptions = True
        Me.lineExists.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lineExists.Caption = "Exists"
        Me.lineExists.FieldName = "Exists"
        Me.lineExists.Name = "lineExists"
        Me.lineExists.OptionsColumn.AllowEdit = False
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPopupTumunuIsaretle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPopupTumununIsaretiniKaldir), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTumunuIsaretleGrup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTumununIsaretiniKaldirGrup)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "GridColumn1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 10
        '
        'FormTalraRelFautraAktarimi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1356, 838)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FormTalraRelFautraAktarimi"
        Me.Text = "FormTalraRelFautraAktarimi"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemToggleSwitch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnListele As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnAyarlar As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lblInfo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents headerSelected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerTRCODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerFICHENO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerDATE_ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerTOTALVAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerNETTOTAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineLINETYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineSTOCKCODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineSTOCKNAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineAMOUNT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineUNIT_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents linePRICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineVAT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineVATAMNT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineDISCPER As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lineTOTAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents dtBaslangicTarihi As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents dtBitisTarihi As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents btnXMLKaydet As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents headerTRANSACTIONS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerCLIENT_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerCLIENT_DEFINITION_ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnCariKartlar As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnMalzemeler As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents btnHizmetler As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents lineExists As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDuzenlemeAcKapa As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemToggleSwitch1 As DevExpress.XtraEditors.Repository.RepositoryItemToggleSwitch
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnPopupTumunuIsaretle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPopupTumununIsaretiniKaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents headerGROSSTOTAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerTOTALDISCOUNTS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents headerEINVOICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents btnTumunuIsaretleGrup As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnTumununIsaretiniKaldirGrup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
End Class
