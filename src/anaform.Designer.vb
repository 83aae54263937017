Partial Class anaform
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'UYARI: Aşağıdaki yordam, Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyici kullanılarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(anaform))
        Me.jguargrubu = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem2 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem3 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem4 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem5 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem6 = New DevExpress.XtraNavBar.NavBarItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageCategory1 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.RecentlyUsedItemsComboBox1 = New DevExpress.XtraReports.UserDesigner.RecentlyUsedItemsComboBox()
        Me.DesignRepositoryItemComboBox1 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.panelContainer2 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.PropertyGridDockPanel1_Container = New DevExpress.XtraReports.UserDesigner.DesignControlContainer()
        Me.ErrorListDockPanel1 = New DevExpress.XtraReports.UserDesigner.ErrorListDockPanel()
        Me.GroupAndSortDockPanel1 = New DevExpress.XtraReports.UserDesigner.GroupAndSortDockPanel()
        Me.ReportExplorerDockPanel1 = New DevExpress.XtraReports.UserDesigner.ReportExplorerDockPanel()
        Me.DesignControlContainer1 = New DevExpress.XtraReports.UserDesigner.DesignControlContainer()
        Me.PropertyGridDockPanel1 = New DevExpress.XtraReports.UserDesigner.PropertyGridDockPanel()
        Me.FieldListDockPanel1 = New DevExpress.XtraReports.UserDesigner.FieldListDockPanel()
        Me.Bar4 = New DevExpress.XtraBars.Bar()
        Me.CommandBarItem50 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.DesignRepositoryItemComboBox2 = New DevExpress.XtraReports.UserDesigner.DesignRepositoryItemComboBox()
        Me.XrZoomBarEditItem1 = New DevExpress.XtraReports.UserDesigner.XRZoomBarEditItem()
        Me.CommandBarItem49 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.CommandBarItem48 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem()
        Me.CommandBarItem47 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem46 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem45 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarCheckItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarCheckItem()
        Me.BarSubItem20 = New DevExpress.XtraBars.BarSubItem()
        Me.CommandBarItem44 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem43 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem42 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem41 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem40 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem39 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.BarSubItem19 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem18 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem17 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem16 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem15 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem13 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem12 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem()
        Me.BarDockPanelsListItem1 = New DevExpress.XtraReports.UserDesigner.BarDockPanelsListItem()
        Me.BarSubItem10 = New DevExpress.XtraBars.BarSubItem()
        Me.XrBarToolbarsListItem1 = New DevExpress.XtraReports.UserDesigner.XRBarToolbarsListItem()
        Me.BarSubItem9 = New DevExpress.XtraBars.BarSubItem()
        Me.BarReportTabButtonsListItem1 = New DevExpress.XtraReports.UserDesigner.BarReportTabButtonsListItem()
        Me.BarSubItem8 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem7 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem6 = New DevExpress.XtraBars.BarSubItem()
        Me.BarStaticItem4 = New DevExpress.XtraBars.BarStaticItem()
        Me.CommandBarItem38 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem37 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem36 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem35 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem34 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem33 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem32 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem31 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem30 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem29 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem28 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem27 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem26 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem25 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem24 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem23 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem22 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem21 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem20 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem19 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem18 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem17 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem16 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem15 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem14 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem13 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem12 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem11 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem10 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem9 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem8 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem7 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem6 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem5 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem4 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandColorBarItem2 = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem()
        Me.CommandColorBarItem1 = New DevExpress.XtraReports.UserDesigner.CommandColorBarItem()
        Me.CommandBarItem3 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem2 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.CommandBarItem1 = New DevExpress.XtraReports.UserDesigner.CommandBarItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.DesignBar5 = New DevExpress.XtraReports.UserDesigner.DesignBar()
        Me.DesignBar4 = New DevExpress.XtraReports.UserDesigner.DesignBar()
        Me.DesignBar3 = New DevExpress.XtraReports.UserDesigner.DesignBar()
        Me.DesignBar2 = New DevExpress.XtraReports.UserDesigner.DesignBar()
        Me.DesignBar1 = New DevExpress.XtraReports.UserDesigner.DesignBar()
        Me.ımageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Bar5 = New DevExpress.XtraBars.Bar()
        Me.Bar6 = New DevExpress.XtraBars.Bar()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.stbartarih = New DevExpress.XtraBars.BarStaticItem()
        Me.stbarfirma = New DevExpress.XtraBars.BarStaticItem()
        Me.stbardonem = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.giriskullanici = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.rstveritabani = New DevExpress.XtraBars.BarStaticItem()
        Me.rstcomtr = New DevExpress.XtraBars.BarButtonItem()
        Me.objecttex = New DevExpress.XtraBars.BarStaticItem()
        Me.vers = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarStaticItem5 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem6 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem7 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem8 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem9 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem()
        Me.BarSubItem21 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem12 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem13 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarStaticItem14 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem37 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem45 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem46 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem47 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem48 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem49 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem50 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem51 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem52 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem53 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem54 = New DevExpress.XtraBars.BarButtonItem()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.DockManager1 = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DockPanel3 = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel3_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.NavBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.jalvirogrup = New DevExpress.XtraNavBar.NavBarGroup()
        Me.jalvirofatura = New DevExpress.XtraNavBar.NavBarItem()
        Me.jalvirocarifis = New DevExpress.XtraNavBar.NavBarItem()
        Me.hayakimyagrup = New DevExpress.XtraNavBar.NavBarGroup()
        Me.ralvilorfatura = New DevExpress.XtraNavBar.NavBarItem()
        Me.isisgrup = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarItem7 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem8 = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem9 = New DevExpress.XtraNavBar.NavBarItem()
        Me.kkbgrup = New DevExpress.XtraNavBar.NavBarGroup()
        Me.NavBarItem10 = New DevExpress.XtraNavBar.NavBarItem()
        Me.talrarelgrup = New DevExpress.XtraNavBar.NavBarGroup()
        Me.talrarelfaturaaktarimi = New DevExpress.XtraNavBar.NavBarItem()
        CType(Me.RecentlyUsedItemsComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignRepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ımageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockPanel3.SuspendLayout()
        Me.DockPanel3_Container.SuspendLayout()
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jguargrubu
        '
        Me.jguargrubu.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.jguargrubu.Appearance.Options.UseFont = True
        Me.jguargrubu.Caption = "J-guar(Logo)"
        Me.jguargrubu.DragDropFlags = DevExpress.XtraNavBar.NavBarDragDrop.None
        Me.jguargrubu.Expanded = True
        Me.jguargrubu.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.jguargrubu.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem1), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem2), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem3), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem4), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem5), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem6)})
        Me.jguargrubu.Name = "jguargrubu"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "Fatura Aktarım"
        Me.NavBarItem1.Name = "NavBarItem1"
        Me.NavBarItem1.SmallImage = CType(resources.GetObject("NavBarItem1.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem2
        '
        Me.NavBarItem2.Caption = "Cari Aktarım"
        Me.NavBarItem2.Name = "NavBarItem2"
        Me.NavBarItem2.SmallImage = CType(resources.GetObject("NavBarItem2.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem3
        '
        Me.NavBarItem3.Caption = "Stok Aktarım"
        Me.NavBarItem3.Name = "NavBarItem3"
        Me.NavBarItem3.SmallImage = CType(resources.GetObject("NavBarItem3.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem4
        '
        Me.NavBarItem4.Caption = "Cari Hesap Fiş Aktarım"
        Me.NavBarItem4.Name = "NavBarItem4"
        Me.NavBarItem4.SmallImage = CType(resources.GetObject("NavBarItem4.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem5
        '
        Me.NavBarItem5.Caption = "Kasa İşlemleri Aktarım"
        Me.NavBarItem5.Name = "NavBarItem5"
        Me.NavBarItem5.SmallImage = CType(resources.GetObject("NavBarItem5.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem6
        '
        Me.NavBarItem6.Caption = "Çek/Senet Aktarım"
        Me.NavBarItem6.Name = "NavBarItem6"
        Me.NavBarItem6.SmallImage = CType(resources.GetObject("NavBarItem6.SmallImage"), System.Drawing.Image)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Id = -1
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarSubItem3
        '
        Me.BarSubItem3.Id = -1
        Me.BarSubItem3.Name = "BarSubItem3"
        '
        'BarSubItem4
        '
        Me.BarSubItem4.Id = -1
        Me.BarSubItem4.Name = "BarSubItem4"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Id = -1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Id = -1
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Id = -1
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Name = "RibbonPage1"
        '
        'RibbonPageCategory1
        '
        Me.RibbonPageCategory1.Name = "RibbonPageCategory1"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Tools"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Tools"
        '
        'RecentlyUsedItemsComboBox1
        '
        Me.RecentlyUsedItemsComboBox1.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.RecentlyUsedItemsComboBox1.AppearanceDropDown.Options.UseFont = True
        Me.RecentlyUsedItemsComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RecentlyUsedItemsComboBox1.Name = "RecentlyUsedItemsComboBox1"
        '
        'DesignRepositoryItemComboBox1
        '
        Me.DesignRepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DesignRepositoryItemComboBox1.Name = "DesignRepositoryItemComboBox1"
        '
        'panelContainer2
        '
        Me.panelContainer2.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.panelContainer2.ID = New System.Guid("325c468b-eac8-4d75-bf67-99ef876a5d73")
        Me.panelContainer2.Location = New System.Drawing.Point(0, 0)
        Me.panelContainer2.Name = "panelContainer2"
        Me.panelContainer2.OriginalSize = New System.Drawing.Size(0, 0)
        Me.panelContainer2.Size = New System.Drawing.Size(200, 200)
        '
        'DockPanel1
        '
        Me.DockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Fill
        Me.DockPanel1.ID = New System.Guid("02360ffa-d0a7-4806-9aae-2e62876a40af")
        Me.DockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DockPanel1.Name = "DockPanel1"
        Me.DockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.DockPanel1.Size = New System.Drawing.Size(200, 200)
        '
        'PropertyGridDockPanel1_Container
        '
        Me.PropertyGridDockPanel1_Container.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridDockPanel1_Container.Name = "PropertyGridDockPanel1_Container"
        Me.PropertyGridDockPanel1_Container.Size = New System.Drawing.Size(200, 100)
        Me.PropertyGridDockPanel1_Container.TabIndex = 0
        '
        'ErrorListDockPanel1
        '
        Me.ErrorListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.ErrorListDockPanel1.ID = New System.Guid("4d515c6d-efff-460c-a044-68fe42959f7b")
        Me.ErrorListDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ErrorListDockPanel1.Name = "ErrorListDockPanel1"
        Me.ErrorListDockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.ErrorListDockPanel1.Size = New System.Drawing.Size(200, 200)
        Me.ErrorListDockPanel1.Text = "Scripts Errors"
        Me.ErrorListDockPanel1.XRDesignPanel = Nothing
        '
        'GroupAndSortDockPanel1
        '
        Me.GroupAndSortDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Bottom
        Me.GroupAndSortDockPanel1.ID = New System.Guid("a094a71e-4df4-4c19-8a9f-1b1b120b0450")
        Me.GroupAndSortDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GroupAndSortDockPanel1.Name = "GroupAndSortDockPanel1"
        Me.GroupAndSortDockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.GroupAndSortDockPanel1.Size = New System.Drawing.Size(200, 200)
        Me.GroupAndSortDockPanel1.Text = "Group and Sort"
        Me.GroupAndSortDockPanel1.XRDesignPanel = Nothing
        '
        'ReportExplorerDockPanel1
        '
        Me.ReportExplorerDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.ReportExplorerDockPanel1.ID = New System.Guid("0a636df9-d45e-4d83-b376-004e0a7f582e")
        Me.ReportExplorerDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ReportExplorerDockPanel1.Name = "ReportExplorerDockPanel1"
        Me.ReportExplorerDockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.ReportExplorerDockPanel1.Size = New System.Drawing.Size(200, 200)
        Me.ReportExplorerDockPanel1.Text = "Report Explorer"
        Me.ReportExplorerDockPanel1.XRDesignPanel = Nothing
        '
        'DesignControlContainer1
        '
        Me.DesignControlContainer1.Location = New System.Drawing.Point(0, 0)
        Me.DesignControlContainer1.Name = "DesignControlContainer1"
        Me.DesignControlContainer1.Size = New System.Drawing.Size(200, 100)
        Me.DesignControlContainer1.TabIndex = 0
        '
        'PropertyGridDockPanel1
        '
        Me.PropertyGridDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.PropertyGridDockPanel1.ID = New System.Guid("9ab375e4-10b2-4aaf-98d7-ec97c5df4028")
        Me.PropertyGridDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridDockPanel1.Name = "PropertyGridDockPanel1"
        Me.PropertyGridDockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.PropertyGridDockPanel1.Size = New System.Drawing.Size(200, 200)
        Me.PropertyGridDockPanel1.Text = "Property Grid"
        Me.PropertyGridDockPanel1.XRDesignPanel = Nothing
        '
        'FieldListDockPanel1
        '
        Me.FieldListDockPanel1.Dock = DevExpress.XtraBars.Docking.DockingStyle.Right
        Me.FieldListDockPanel1.ID = New System.Guid("636ea77f-8c02-4b48-8181-c3cba2f9a42a")
        Me.FieldListDockPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FieldListDockPanel1.Name = "FieldListDockPanel1"
        Me.FieldListDockPanel1.OriginalSize = New System.Drawing.Size(0, 0)
        Me.FieldListDockPanel1.Size = New System.Drawing.Size(200, 200)
        Me.FieldListDockPanel1.Text = "Field List"
        Me.FieldListDockPanel1.XRDesignPanel = Nothing
        '
        'Bar4
        '
        Me.Bar4.BarName = "Custom 7"
        Me.Bar4.DockCol = 0
        Me.Bar4.HideWhenMerging = DevExpress.Utils.DefaultBoolean.True
        Me.Bar4.Text = "Custom 7"
        '
        'CommandBarItem50
        '
        Me.CommandBarItem50.Caption = "Zoom In"
        Me.CommandBarItem50.Hint = "Zoom in the design surface"
        Me.CommandBarItem50.Id = 75
        Me.CommandBarItem50.ImageIndex = 45
        Me.CommandBarItem50.Name = "CommandBarItem50"
        '
        'DesignRepositoryItemComboBox2
        '
        Me.DesignRepositoryItemComboBox2.Name = "DesignRepositoryItemComboBox2"
        '
        'XrZoomBarEditItem1
        '
        Me.XrZoomBarEditItem1.Caption = "Zoom"
        Me.XrZoomBarEditItem1.Edit = Nothing
        Me.XrZoomBarEditItem1.Hint = "Select or input the zoom factor"
        Me.XrZoomBarEditItem1.Id = 74
        Me.XrZoomBarEditItem1.Name = "XrZoomBarEditItem1"
        '
        'CommandBarItem49
        '
        Me.CommandBarItem49.Caption = "Zoom Out"
        Me.CommandBarItem49.Hint = "Zoom out the design surface"
        Me.CommandBarItem49.Id = 73
        Me.CommandBarItem49.ImageIndex = 44
        Me.CommandBarItem49.Name = "CommandBarItem49"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Zoom Toolbar"
        Me.Bar3.DockCol = 1
        Me.Bar3.DockRow = 2
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.Text = "Zoom Toolbar"
        '
        'CommandBarItem48
        '
        Me.CommandBarItem48.Caption = "&Close"
        Me.CommandBarItem48.Hint = "Close the report"
        Me.CommandBarItem48.Id = 72
        Me.CommandBarItem48.Name = "CommandBarItem48"
        '
        'BarMdiChildrenListItem1
        '
        Me.BarMdiChildrenListItem1.Caption = "Windows"
        Me.BarMdiChildrenListItem1.Id = 71
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'CommandBarItem47
        '
        Me.CommandBarItem47.Caption = "Tile &Vertical"
        Me.CommandBarItem47.Hint = "Arrange all open documents from left to right"
        Me.CommandBarItem47.Id = 70
        Me.CommandBarItem47.ImageIndex = 43
        Me.CommandBarItem47.Name = "CommandBarItem47"
        '
        'CommandBarItem46
        '
        Me.CommandBarItem46.Caption = "Tile &Horizontal"
        Me.CommandBarItem46.Hint = "Arrange all open documents from top to bottom"
        Me.CommandBarItem46.Id = 69
        Me.CommandBarItem46.ImageIndex = 42
        Me.CommandBarItem46.Name = "CommandBarItem46"
        '
        'CommandBarItem45
        '
        Me.CommandBarItem45.Caption = "&Cascade"
        Me.CommandBarItem45.Hint = "Arrange all open documents cascaded, so that they overlap each other"
        Me.CommandBarItem45.Id = 68
        Me.CommandBarItem45.ImageIndex = 41
        Me.CommandBarItem45.Name = "CommandBarItem45"
        '
        'CommandBarCheckItem1
        '
        Me.CommandBarCheckItem1.BindableChecked = True
        Me.CommandBarCheckItem1.Caption = "&Tabbed Interface"
        Me.CommandBarCheckItem1.Checked = True
        Me.CommandBarCheckItem1.CheckedCommand = DevExpress.XtraReports.UserDesigner.ReportCommand.UseTabbedMdi
        Me.CommandBarCheckItem1.Hint = "Switch between tabbed and window MDI layout modes"
        Me.CommandBarCheckItem1.Id = 67
        Me.CommandBarCheckItem1.Name = "CommandBarCheckItem1"
        Me.CommandBarCheckItem1.UncheckedCommand = DevExpress.XtraReports.UserDesigner.ReportCommand.UseWindowMdi
        '
        'BarSubItem20
        '
        Me.BarSubItem20.Caption = "&Window"
        Me.BarSubItem20.Id = 66
        Me.BarSubItem20.Name = "BarSubItem20"
        '
        'CommandBarItem44
        '
        Me.CommandBarItem44.Caption = "Save A&ll"
        Me.CommandBarItem44.Hint = "Save all reports"
        Me.CommandBarItem44.Id = 65
        Me.CommandBarItem44.ImageIndex = 40
        Me.CommandBarItem44.Name = "CommandBarItem44"
        '
        'CommandBarItem43
        '
        Me.CommandBarItem43.Caption = "Select &All"
        Me.CommandBarItem43.Hint = "Select all the controls in the document"
        Me.CommandBarItem43.Id = 64
        Me.CommandBarItem43.Name = "CommandBarItem43"
        '
        'CommandBarItem42
        '
        Me.CommandBarItem42.Caption = "&Delete"
        Me.CommandBarItem42.Hint = "Delete the control"
        Me.CommandBarItem42.Id = 63
        Me.CommandBarItem42.Name = "CommandBarItem42"
        '
        'CommandBarItem41
        '
        Me.CommandBarItem41.Caption = "E&xit"
        Me.CommandBarItem41.Hint = "Close the designer"
        Me.CommandBarItem41.Id = 62
        Me.CommandBarItem41.Name = "CommandBarItem41"
        '
        'CommandBarItem40
        '
        Me.CommandBarItem40.Caption = "Save &As..."
        Me.CommandBarItem40.Hint = "Save the report with a new name"
        Me.CommandBarItem40.Id = 61
        Me.CommandBarItem40.Name = "CommandBarItem40"
        '
        'CommandBarItem39
        '
        Me.CommandBarItem39.Caption = "New via &Wizard..."
        Me.CommandBarItem39.Glyph = CType(resources.GetObject("CommandBarItem39.Glyph"), System.Drawing.Image)
        Me.CommandBarItem39.Hint = "Create a new report using the Wizard"
        Me.CommandBarItem39.Id = 60
        Me.CommandBarItem39.Name = "CommandBarItem39"
        '
        'BarSubItem19
        '
        Me.BarSubItem19.Caption = "&Order"
        Me.BarSubItem19.Id = 59
        Me.BarSubItem19.Name = "BarSubItem19"
        '
        'BarSubItem18
        '
        Me.BarSubItem18.Caption = "&Center in Form"
        Me.BarSubItem18.Id = 58
        Me.BarSubItem18.Name = "BarSubItem18"
        '
        'BarSubItem17
        '
        Me.BarSubItem17.Caption = "&Vertical Spacing"
        Me.BarSubItem17.Id = 57
        Me.BarSubItem17.Name = "BarSubItem17"
        '
        'BarSubItem16
        '
        Me.BarSubItem16.Caption = "&Horizontal Spacing"
        Me.BarSubItem16.Id = 56
        Me.BarSubItem16.Name = "BarSubItem16"
        '
        'BarSubItem15
        '
        Me.BarSubItem15.Caption = "&Make Same Size"
        Me.BarSubItem15.Id = 55
        Me.BarSubItem15.Name = "BarSubItem15"
        '
        'BarSubItem14
        '
        Me.BarSubItem14.Caption = "&Align"
        Me.BarSubItem14.Id = 54
        Me.BarSubItem14.Name = "BarSubItem14"
        '
        'BarSubItem13
        '
        Me.BarSubItem13.Caption = "&Justify"
        Me.BarSubItem13.Id = 53
        Me.BarSubItem13.Name = "BarSubItem13"
        '
        'BarSubItem12
        '
        Me.BarSubItem12.Caption = "&Font"
        Me.BarSubItem12.Id = 52
        Me.BarSubItem12.Name = "BarSubItem12"
        '
        'BarSubItem11
        '
        Me.BarSubItem11.Caption = "Fo&rmat"
        Me.BarSubItem11.Id = 51
        Me.BarSubItem11.Name = "BarSubItem11"
        '
        'BarDockPanelsListItem1
        '
        Me.BarDockPanelsListItem1.Caption = "&Windows"
        Me.BarDockPanelsListItem1.Id = 50
        Me.BarDockPanelsListItem1.Name = "BarDockPanelsListItem1"
        Me.BarDockPanelsListItem1.ShowCustomizationItem = False
        Me.BarDockPanelsListItem1.ShowDockPanels = True
        Me.BarDockPanelsListItem1.ShowToolbars = False
        '
        'BarSubItem10
        '
        Me.BarSubItem10.Caption = "&Windows"
        Me.BarSubItem10.Id = 49
        Me.BarSubItem10.Name = "BarSubItem10"
        '
        'XrBarToolbarsListItem1
        '
        Me.XrBarToolbarsListItem1.Caption = "&Toolbars"
        Me.XrBarToolbarsListItem1.Id = 48
        Me.XrBarToolbarsListItem1.Name = "XrBarToolbarsListItem1"
        '
        'BarSubItem9
        '
        Me.BarSubItem9.Caption = "&Toolbars"
        Me.BarSubItem9.Id = 47
        Me.BarSubItem9.Name = "BarSubItem9"
        '
        'BarReportTabButtonsListItem1
        '
        Me.BarReportTabButtonsListItem1.Caption = "Tab Buttons"
        Me.BarReportTabButtonsListItem1.Id = 46
        Me.BarReportTabButtonsListItem1.Name = "BarReportTabButtonsListItem1"
        '
        'BarSubItem8
        '
        Me.BarSubItem8.Caption = "&View"
        Me.BarSubItem8.Id = 45
        Me.BarSubItem8.Name = "BarSubItem8"
        '
        'BarSubItem7
        '
        Me.BarSubItem7.Caption = "&Edit"
        Me.BarSubItem7.Id = 44
        Me.BarSubItem7.Name = "BarSubItem7"
        '
        'BarSubItem6
        '
        Me.BarSubItem6.Caption = "&File"
        Me.BarSubItem6.Id = 43
        Me.BarSubItem6.Name = "BarSubItem6"
        '
        'BarStaticItem4
        '
        Me.BarStaticItem4.Id = 42
        Me.BarStaticItem4.Name = "BarStaticItem4"
        Me.BarStaticItem4.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'CommandBarItem38
        '
        Me.CommandBarItem38.Caption = "&Redo"
        Me.CommandBarItem38.Hint = "Redo the last operation"
        Me.CommandBarItem38.Id = 41
        Me.CommandBarItem38.ImageIndex = 16
        Me.CommandBarItem38.Name = "CommandBarItem38"
        '
        'CommandBarItem37
        '
        Me.CommandBarItem37.Caption = "&Undo"
        Me.CommandBarItem37.Hint = "Undo the last operation"
        Me.CommandBarItem37.Id = 40
        Me.CommandBarItem37.ImageIndex = 15
        Me.CommandBarItem37.Name = "CommandBarItem37"
        '
        'CommandBarItem36
        '
        Me.CommandBarItem36.Caption = "&Paste"
        Me.CommandBarItem36.Hint = "Add the control from the clipboard"
        Me.CommandBarItem36.Id = 39
        Me.CommandBarItem36.ImageIndex = 14
        Me.CommandBarItem36.Name = "CommandBarItem36"
        '
        'CommandBarItem35
        '
        Me.CommandBarItem35.Caption = "&Copy"
        Me.CommandBarItem35.Hint = "Copy the control to the clipboard"
        Me.CommandBarItem35.Id = 38
        Me.CommandBarItem35.ImageIndex = 13
        Me.CommandBarItem35.Name = "CommandBarItem35"
        '
        'CommandBarItem34
        '
        Me.CommandBarItem34.Caption = "Cu&t"
        Me.CommandBarItem34.Hint = "Delete the control and copy it to the clipboard"
        Me.CommandBarItem34.Id = 37
        Me.CommandBarItem34.ImageIndex = 12
        Me.CommandBarItem34.Name = "CommandBarItem34"
        '
        'CommandBarItem33
        '
        Me.CommandBarItem33.Caption = "&Save"
        Me.CommandBarItem33.Hint = "Save the report"
        Me.CommandBarItem33.Id = 36
        Me.CommandBarItem33.ImageIndex = 11
        Me.CommandBarItem33.Name = "CommandBarItem33"
        '
        'CommandBarItem32
        '
        Me.CommandBarItem32.Caption = "&Open..."
        Me.CommandBarItem32.Hint = "Open a report"
        Me.CommandBarItem32.Id = 35
        Me.CommandBarItem32.ImageIndex = 10
        Me.CommandBarItem32.Name = "CommandBarItem32"
        '
        'CommandBarItem31
        '
        Me.CommandBarItem31.Caption = "&New"
        Me.CommandBarItem31.Hint = "Create a new blank report"
        Me.CommandBarItem31.Id = 34
        Me.CommandBarItem31.ImageIndex = 9
        Me.CommandBarItem31.Name = "CommandBarItem31"
        '
        'CommandBarItem30
        '
        Me.CommandBarItem30.Caption = "&Send to Back"
        Me.CommandBarItem30.Hint = "Move the selected controls to the back"
        Me.CommandBarItem30.Id = 33
        Me.CommandBarItem30.ImageIndex = 39
        Me.CommandBarItem30.Name = "CommandBarItem30"
        '
        'CommandBarItem29
        '
        Me.CommandBarItem29.Caption = "&Bring to Front"
        Me.CommandBarItem29.Hint = "Bring the selected controls to the front"
        Me.CommandBarItem29.Id = 32
        Me.CommandBarItem29.ImageIndex = 38
        Me.CommandBarItem29.Name = "CommandBarItem29"
        '
        'CommandBarItem28
        '
        Me.CommandBarItem28.Caption = "&Vertically"
        Me.CommandBarItem28.Hint = "Vertically center the selected controls within a band"
        Me.CommandBarItem28.Id = 31
        Me.CommandBarItem28.ImageIndex = 37
        Me.CommandBarItem28.Name = "CommandBarItem28"
        '
        'CommandBarItem27
        '
        Me.CommandBarItem27.Caption = "&Horizontally"
        Me.CommandBarItem27.Hint = "Horizontally center the selected controls within a band"
        Me.CommandBarItem27.Id = 30
        Me.CommandBarItem27.ImageIndex = 36
        Me.CommandBarItem27.Name = "CommandBarItem27"
        '
        'CommandBarItem26
        '
        Me.CommandBarItem26.Caption = "&Remove"
        Me.CommandBarItem26.Hint = "Remove the spacing between the selected controls"
        Me.CommandBarItem26.Id = 29
        Me.CommandBarItem26.ImageIndex = 35
        Me.CommandBarItem26.Name = "CommandBarItem26"
        '
        'CommandBarItem25
        '
        Me.CommandBarItem25.Caption = "&Decrease"
        Me.CommandBarItem25.Hint = "Decrease the spacing between the selected controls"
        Me.CommandBarItem25.Id = 28
        Me.CommandBarItem25.ImageIndex = 34
        Me.CommandBarItem25.Name = "CommandBarItem25"
        '
        'CommandBarItem24
        '
        Me.CommandBarItem24.Caption = "&Increase"
        Me.CommandBarItem24.Hint = "Increase the spacing between the selected controls"
        Me.CommandBarItem24.Id = 27
        Me.CommandBarItem24.ImageIndex = 33
        Me.CommandBarItem24.Name = "CommandBarItem24"
        '
        'CommandBarItem23
        '
        Me.CommandBarItem23.Caption = "Make &Equal"
        Me.CommandBarItem23.Hint = "Make the spacing between the selected controls equal"
        Me.CommandBarItem23.Id = 26
        Me.CommandBarItem23.ImageIndex = 32
        Me.CommandBarItem23.Name = "CommandBarItem23"
        '
        'CommandBarItem22
        '
        Me.CommandBarItem22.Caption = "&Remove"
        Me.CommandBarItem22.Hint = "Remove the spacing between the selected controls"
        Me.CommandBarItem22.Id = 25
        Me.CommandBarItem22.ImageIndex = 31
        Me.CommandBarItem22.Name = "CommandBarItem22"
        '
        'CommandBarItem21
        '
        Me.CommandBarItem21.Caption = "&Decrease"
        Me.CommandBarItem21.Hint = "Decrease the spacing between the selected controls"
        Me.CommandBarItem21.Id = 24
        Me.CommandBarItem21.ImageIndex = 30
        Me.CommandBarItem21.Name = "CommandBarItem21"
        '
        'CommandBarItem20
        '
        Me.CommandBarItem20.Caption = "&Increase"
        Me.CommandBarItem20.Hint = "Increase the spacing between the selected controls"
        Me.CommandBarItem20.Id = 23
        Me.CommandBarItem20.ImageIndex = 29
        Me.CommandBarItem20.Name = "CommandBarItem20"
        '
        'CommandBarItem19
        '
        Me.CommandBarItem19.Caption = "Make &Equal"
        Me.CommandBarItem19.Hint = "Make the spacing between the selected controls equal"
        Me.CommandBarItem19.Id = 22
        Me.CommandBarItem19.ImageIndex = 28
        Me.CommandBarItem19.Name = "CommandBarItem19"
        '
        'CommandBarItem18
        '
        Me.CommandBarItem18.Caption = "&Both"
        Me.CommandBarItem18.Hint = "Make the selected controls the same size"
        Me.CommandBarItem18.Id = 21
        Me.CommandBarItem18.ImageIndex = 27
        Me.CommandBarItem18.Name = "CommandBarItem18"
        '
        'CommandBarItem17
        '
        Me.CommandBarItem17.Caption = "&Height"
        Me.CommandBarItem17.Hint = "Make the selected controls have the same height"
        Me.CommandBarItem17.Id = 20
        Me.CommandBarItem17.ImageIndex = 26
        Me.CommandBarItem17.Name = "CommandBarItem17"
        '
        'CommandBarItem16
        '
        Me.CommandBarItem16.Caption = "Size to Gri&d"
        Me.CommandBarItem16.Hint = "Size the selected controls to the grid"
        Me.CommandBarItem16.Id = 19
        Me.CommandBarItem16.ImageIndex = 25
        Me.CommandBarItem16.Name = "CommandBarItem16"
        '
        'CommandBarItem15
        '
        Me.CommandBarItem15.Caption = "&Width"
        Me.CommandBarItem15.Hint = "Make the selected controls have the same width"
        Me.CommandBarItem15.Id = 18
        Me.CommandBarItem15.ImageIndex = 24
        Me.CommandBarItem15.Name = "CommandBarItem15"
        '
        'CommandBarItem14
        '
        Me.CommandBarItem14.Caption = "&Bottoms"
        Me.CommandBarItem14.Hint = "Align the bottoms of the selected controls"
        Me.CommandBarItem14.Id = 17
        Me.CommandBarItem14.ImageIndex = 23
        Me.CommandBarItem14.Name = "CommandBarItem14"
        '
        'CommandBarItem13
        '
        Me.CommandBarItem13.Caption = "&Middles"
        Me.CommandBarItem13.Hint = "Align the centers of the selected controls horizontally"
        Me.CommandBarItem13.Id = 16
        Me.CommandBarItem13.ImageIndex = 22
        Me.CommandBarItem13.Name = "CommandBarItem13"
        '
        'CommandBarItem12
        '
        Me.CommandBarItem12.Caption = "&Tops"
        Me.CommandBarItem12.Hint = "Align the tops of the selected controls"
        Me.CommandBarItem12.Id = 15
        Me.CommandBarItem12.ImageIndex = 21
        Me.CommandBarItem12.Name = "CommandBarItem12"
        '
        'CommandBarItem11
        '
        Me.CommandBarItem11.Caption = "&Rights"
        Me.CommandBarItem11.Hint = "Right align the selected controls"
        Me.CommandBarItem11.Id = 14
        Me.CommandBarItem11.ImageIndex = 20
        Me.CommandBarItem11.Name = "CommandBarItem11"
        '
        'CommandBarItem10
        '
        Me.CommandBarItem10.Caption = "&Centers"
        Me.CommandBarItem10.Hint = "Align the centers of the selected controls vertically"
        Me.CommandBarItem10.Id = 13
        Me.CommandBarItem10.ImageIndex = 19
        Me.CommandBarItem10.Name = "CommandBarItem10"
        '
        'CommandBarItem9
        '
        Me.CommandBarItem9.Caption = "&Lefts"
        Me.CommandBarItem9.Hint = "Left align the selected controls"
        Me.CommandBarItem9.Id = 12
        Me.CommandBarItem9.ImageIndex = 18
        Me.CommandBarItem9.Name = "CommandBarItem9"
        '
        'CommandBarItem8
        '
        Me.CommandBarItem8.Caption = "to &Grid"
        Me.CommandBarItem8.Hint = "Align the positions of the selected controls to the grid"
        Me.CommandBarItem8.Id = 11
        Me.CommandBarItem8.ImageIndex = 17
        Me.CommandBarItem8.Name = "CommandBarItem8"
        '
        'CommandBarItem7
        '
        Me.CommandBarItem7.Caption = "&Justify"
        Me.CommandBarItem7.Hint = "Justify the control's text"
        Me.CommandBarItem7.Id = 10
        Me.CommandBarItem7.ImageIndex = 8
        Me.CommandBarItem7.Name = "CommandBarItem7"
        '
        'CommandBarItem6
        '
        Me.CommandBarItem6.Caption = "&Rights"
        Me.CommandBarItem6.Hint = "Align the control's text to the right"
        Me.CommandBarItem6.Id = 9
        Me.CommandBarItem6.ImageIndex = 7
        Me.CommandBarItem6.Name = "CommandBarItem6"
        '
        'CommandBarItem5
        '
        Me.CommandBarItem5.Caption = "&Center"
        Me.CommandBarItem5.Hint = "Align the control's text to the center"
        Me.CommandBarItem5.Id = 8
        Me.CommandBarItem5.ImageIndex = 6
        Me.CommandBarItem5.Name = "CommandBarItem5"
        '
        'CommandBarItem4
        '
        Me.CommandBarItem4.Caption = "&Left"
        Me.CommandBarItem4.Hint = "Align the control's text to the left"
        Me.CommandBarItem4.Id = 7
        Me.CommandBarItem4.ImageIndex = 5
        Me.CommandBarItem4.Name = "CommandBarItem4"
        '
        'CommandColorBarItem2
        '
        Me.CommandColorBarItem2.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.CommandColorBarItem2.Caption = "Bac&kground Color"
        Me.CommandColorBarItem2.CloseSubMenuOnClick = False
        Me.CommandColorBarItem2.Hint = "Set the background color of the control"
        Me.CommandColorBarItem2.Id = 6
        Me.CommandColorBarItem2.ImageIndex = 4
        Me.CommandColorBarItem2.Name = "CommandColorBarItem2"
        '
        'CommandColorBarItem1
        '
        Me.CommandColorBarItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.CommandColorBarItem1.Caption = "For&eground Color"
        Me.CommandColorBarItem1.CloseSubMenuOnClick = False
        Me.CommandColorBarItem1.Hint = "Set the foreground color of the control"
        Me.CommandColorBarItem1.Id = 5
        Me.CommandColorBarItem1.ImageIndex = 3
        Me.CommandColorBarItem1.Name = "CommandColorBarItem1"
        '
        'CommandBarItem3
        '
        Me.CommandBarItem3.Caption = "&Underline"
        Me.CommandBarItem3.Hint = "Underline the font"
        Me.CommandBarItem3.Id = 4
        Me.CommandBarItem3.ImageIndex = 2
        Me.CommandBarItem3.Name = "CommandBarItem3"
        '
        'CommandBarItem2
        '
        Me.CommandBarItem2.Caption = "&Italic"
        Me.CommandBarItem2.Hint = "Make the font italic"
        Me.CommandBarItem2.Id = 3
        Me.CommandBarItem2.ImageIndex = 1
        Me.CommandBarItem2.Name = "CommandBarItem2"
        '
        'CommandBarItem1
        '
        Me.CommandBarItem1.Caption = "&Bold"
        Me.CommandBarItem1.Hint = "Make the font bold"
        Me.CommandBarItem1.Id = 2
        Me.CommandBarItem1.ImageIndex = 0
        Me.CommandBarItem1.Name = "CommandBarItem1"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "Font Size"
        Me.BarEditItem2.Edit = Nothing
        Me.BarEditItem2.Hint = "Font Size"
        Me.BarEditItem2.Id = 1
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "Font Name"
        Me.BarEditItem1.Edit = Nothing
        Me.BarEditItem1.Hint = "Font Name"
        Me.BarEditItem1.Id = 0
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'DesignBar5
        '
        Me.DesignBar5.BarName = "Status Bar"
        Me.DesignBar5.DockCol = 0
        Me.DesignBar5.DockRow = 0
        Me.DesignBar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.DesignBar5.Text = "Status Bar"
        '
        'DesignBar4
        '
        Me.DesignBar4.BarName = "Layout Toolbar"
        Me.DesignBar4.DockCol = 0
        Me.DesignBar4.DockRow = 2
        Me.DesignBar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.DesignBar4.Text = "Layout Toolbar"
        '
        'DesignBar3
        '
        Me.DesignBar3.BarName = "Formatting Toolbar"
        Me.DesignBar3.DockCol = 1
        Me.DesignBar3.DockRow = 1
        Me.DesignBar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.DesignBar3.Text = "Formatting Toolbar"
        '
        'DesignBar2
        '
        Me.DesignBar2.BarName = "Toolbar"
        Me.DesignBar2.DockCol = 0
        Me.DesignBar2.DockRow = 1
        Me.DesignBar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.DesignBar2.Text = "Toolbar"
        '
        'DesignBar1
        '
        Me.DesignBar1.BarName = "Main Menu"
        Me.DesignBar1.DockCol = 0
        Me.DesignBar1.DockRow = 0
        Me.DesignBar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.DesignBar1.Text = "Main Menu"
        '
        'ımageCollection1
        '
        Me.ımageCollection1.ImageStream = CType(resources.GetObject("ımageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ımageCollection1.InsertGalleryImage("paste_16x16.png", "images/edit/paste_16x16.png", DevExpress.Images.ImageResourceCache.Default.GetImage("images/edit/paste_16x16.png"), 0)
        Me.ımageCollection1.Images.SetKeyName(0, "paste_16x16.png")
        Me.ımageCollection1.InsertGalleryImage("packageproduct_16x16.png", "images/support/packageproduct_16x16.png", DevExpress.Images.ImageResourceCache.Default.GetImage("images/support/packageproduct_16x16.png"), 1)
        Me.ımageCollection1.Images.SetKeyName(1, "packageproduct_16x16.png")
        Me.ımageCollection1.InsertGalleryImage("show_16x16.png", "images/actions/show_16x16.png", DevExpress.Images.ImageResourceCache.Default.GetImage("images/actions/show_16x16.png"), 2)
        Me.ımageCollection1.Images.SetKeyName(2, "show_16x16.png")
        '
        'Bar5
        '
        Me.Bar5.BarName = "Tools"
        Me.Bar5.DockCol = 0
        Me.Bar5.DockRow = 0
        Me.Bar5.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar5.OptionsBar.AllowQuickCustomization = False
        Me.Bar5.OptionsBar.DrawDragBorder = False
        Me.Bar5.OptionsBar.UseWholeRow = True
        Me.Bar5.Text = "Tools"
        '
        'Bar6
        '
        Me.Bar6.BarName = "Tools"
        Me.Bar6.DockCol = 0
        Me.Bar6.DockRow = 0
        Me.Bar6.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar6.OptionsBar.AllowQuickCustomization = False
        Me.Bar6.OptionsBar.DrawDragBorder = False
        Me.Bar6.OptionsBar.UseWholeRow = True
        Me.Bar6.Text = "Tools"
        '
        'RibbonControl1
        '
        Me.RibbonControl1.AllowKeyTips = False
        Me.RibbonControl1.AllowMdiChildButtons = False
        Me.RibbonControl1.AllowTrimPageText = False
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem, Me.BarSubItem1, Me.BarSubItem2, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarStaticItem1, Me.BarStaticItem2, Me.BarStaticItem3, Me.BarButtonItem13, Me.BarButtonItem14, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem18, Me.BarButtonItem17, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.stbartarih, Me.stbarfirma, Me.stbardonem, Me.BarButtonItem25, Me.giriskullanici, Me.BarButtonItem4, Me.BarButtonItem29, Me.rstveritabani, Me.rstcomtr, Me.objecttex, Me.vers, Me.BarButtonItem24, Me.BarButtonItem26})
        Me.RibbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RibbonControl1.MaxItemId = 2
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.OptionsCustomizationForm.FormIcon = CType(resources.GetObject("resource.FormIcon"), System.Drawing.Icon)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BarSubItem2)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BarButtonItem26)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BarButtonItem25)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BarButtonItem12, True)
        Me.RibbonControl1.QuickToolbarItemLinks.Add(Me.BarButtonItem4)
        Me.RibbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.Office2013
        Me.RibbonControl1.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.False
        Me.RibbonControl1.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.False
        Me.RibbonControl1.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.False
        Me.RibbonControl1.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.Show
        Me.RibbonControl1.ShowToolbarCustomizeItem = False
        Me.RibbonControl1.Size = New System.Drawing.Size(1106, 34)
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.RibbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Glyph = CType(resources.GetObject("BarSubItem1.Glyph"), System.Drawing.Image)
        Me.BarSubItem1.Id = 5
        Me.BarSubItem1.LargeGlyph = CType(resources.GetObject("BarSubItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarSubItem2
        '
        Me.BarSubItem2.Glyph = CType(resources.GetObject("BarSubItem2.Glyph"), System.Drawing.Image)
        Me.BarSubItem2.Hint = "Yardım"
        Me.BarSubItem2.Id = 7
        Me.BarSubItem2.LargeGlyph = CType(resources.GetObject("BarSubItem2.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8)})
        Me.BarSubItem2.Name = "BarSubItem2"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Hakkında"
        Me.BarButtonItem10.Glyph = CType(resources.GetObject("BarButtonItem10.Glyph"), System.Drawing.Image)
        Me.BarButtonItem10.Id = 17
        Me.BarButtonItem10.LargeGlyph = CType(resources.GetObject("BarButtonItem10.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Program Kayıt"
        Me.BarButtonItem8.Glyph = CType(resources.GetObject("BarButtonItem8.Glyph"), System.Drawing.Image)
        Me.BarButtonItem8.Id = 15
        Me.BarButtonItem8.LargeGlyph = CType(resources.GetObject("BarButtonItem8.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Yardım"
        Me.BarButtonItem7.Id = 14
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Görüş ve Öneri"
        Me.BarButtonItem9.Id = 16
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "BarButtonItem11"
        Me.BarButtonItem11.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem11.Id = 20
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Glyph = CType(resources.GetObject("BarButtonItem12.Glyph"), System.Drawing.Image)
        Me.BarButtonItem12.Hint = "Veritabanı Ayarları"
        Me.BarButtonItem12.Id = 21
        Me.BarButtonItem12.LargeGlyph = CType(resources.GetObject("BarButtonItem12.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Id = 25
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Id = 31
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Id = 32
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Malzeme Mamul Kartları"
        Me.BarButtonItem13.Glyph = CType(resources.GetObject("BarButtonItem13.Glyph"), System.Drawing.Image)
        Me.BarButtonItem13.Id = 4
        Me.BarButtonItem13.LargeGlyph = CType(resources.GetObject("BarButtonItem13.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem14.Id = 8
        Me.BarButtonItem14.LargeGlyph = CType(resources.GetObject("BarButtonItem14.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem14.Name = "BarButtonItem14"
        Me.BarButtonItem14.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarButtonItem14.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "BarButtonItem15"
        Me.BarButtonItem15.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem15.Id = 12
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Reçete"
        Me.BarButtonItem16.Glyph = CType(resources.GetObject("BarButtonItem16.Glyph"), System.Drawing.Image)
        Me.BarButtonItem16.Id = 17
        Me.BarButtonItem16.LargeGlyph = CType(resources.GetObject("BarButtonItem16.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem16.LargeWidth = 70
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "Rapor Tasarımları"
        Me.BarButtonItem18.Id = 26
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem17.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem17.Glyph = CType(resources.GetObject("BarButtonItem17.Glyph"), System.Drawing.Image)
        Me.BarButtonItem17.Id = 27
        Me.BarButtonItem17.LargeGlyph = CType(resources.GetObject("BarButtonItem17.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem17.LargeWidth = 100
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Hızlı Üretim"
        Me.BarButtonItem19.Id = 28
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "BarButtonItem20"
        Me.BarButtonItem20.Id = 30
        Me.BarButtonItem20.Name = "BarButtonItem20"
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem21.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem21.Glyph = CType(resources.GetObject("BarButtonItem21.Glyph"), System.Drawing.Image)
        Me.BarButtonItem21.Id = 33
        Me.BarButtonItem21.LargeGlyph = CType(resources.GetObject("BarButtonItem21.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem21.LargeWidth = 100
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem22.Caption = "Hızlı Üretim"
        Me.BarButtonItem22.Glyph = CType(resources.GetObject("BarButtonItem22.Glyph"), System.Drawing.Image)
        Me.BarButtonItem22.Id = 34
        Me.BarButtonItem22.LargeGlyph = CType(resources.GetObject("BarButtonItem22.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem22.LargeWidth = 100
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Masraf Listesi"
        Me.BarButtonItem23.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem23.Glyph = CType(resources.GetObject("BarButtonItem23.Glyph"), System.Drawing.Image)
        Me.BarButtonItem23.Id = 35
        Me.BarButtonItem23.LargeGlyph = CType(resources.GetObject("BarButtonItem23.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem23.LargeWidth = 100
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'stbartarih
        '
        Me.stbartarih.Glyph = CType(resources.GetObject("stbartarih.Glyph"), System.Drawing.Image)
        Me.stbartarih.Id = 36
        Me.stbartarih.LargeGlyph = CType(resources.GetObject("stbartarih.LargeGlyph"), System.Drawing.Image)
        Me.stbartarih.Name = "stbartarih"
        Me.stbartarih.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'stbarfirma
        '
        Me.stbarfirma.Glyph = CType(resources.GetObject("stbarfirma.Glyph"), System.Drawing.Image)
        Me.stbarfirma.Id = 37
        Me.stbarfirma.LargeGlyph = CType(resources.GetObject("stbarfirma.LargeGlyph"), System.Drawing.Image)
        Me.stbarfirma.Name = "stbarfirma"
        Me.stbarfirma.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'stbardonem
        '
        Me.stbardonem.Id = 38
        Me.stbardonem.Name = "stbardonem"
        Me.stbardonem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem25.Glyph = CType(resources.GetObject("BarButtonItem25.Glyph"), System.Drawing.Image)
        Me.BarButtonItem25.Hint = "Program Tema"
        Me.BarButtonItem25.Id = 159
        Me.BarButtonItem25.LargeGlyph = CType(resources.GetObject("BarButtonItem25.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'giriskullanici
        '
        Me.giriskullanici.Glyph = CType(resources.GetObject("giriskullanici.Glyph"), System.Drawing.Image)
        Me.giriskullanici.Id = 161
        Me.giriskullanici.LargeGlyph = CType(resources.GetObject("giriskullanici.LargeGlyph"), System.Drawing.Image)
        Me.giriskullanici.Name = "giriskullanici"
        Me.giriskullanici.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem4.Glyph = CType(resources.GetObject("BarButtonItem4.Glyph"), System.Drawing.Image)
        Me.BarButtonItem4.Hint = "Ayarlar"
        Me.BarButtonItem4.Id = 164
        Me.BarButtonItem4.LargeGlyph = CType(resources.GetObject("BarButtonItem4.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "BarButtonItem29"
        Me.BarButtonItem29.Id = 165
        Me.BarButtonItem29.Name = "BarButtonItem29"
        '
        'rstveritabani
        '
        Me.rstveritabani.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.rstveritabani.Id = 166
        Me.rstveritabani.Name = "rstveritabani"
        Me.rstveritabani.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'rstcomtr
        '
        Me.rstcomtr.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.rstcomtr.Caption = "www.vendor.example"
        Me.rstcomtr.Glyph = CType(resources.GetObject("rstcomtr.Glyph"), System.Drawing.Image)
        Me.rstcomtr.Id = 167
        Me.rstcomtr.LargeGlyph = CType(resources.GetObject("rstcomtr.LargeGlyph"), System.Drawing.Image)
        Me.rstcomtr.Name = "rstcomtr"
        '
        'objecttex
        '
        Me.objecttex.Glyph = CType(resources.GetObject("objecttex.Glyph"), System.Drawing.Image)
        Me.objecttex.Id = 169
        Me.objecttex.LargeGlyph = CType(resources.GetObject("objecttex.LargeGlyph"), System.Drawing.Image)
        Me.objecttex.Name = "objecttex"
        Me.objecttex.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'vers
        '
        Me.vers.Id = 170
        Me.vers.Name = "vers"
        Me.vers.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Hata,Görüş ve Öneri Bildirimi"
        Me.BarButtonItem24.Glyph = CType(resources.GetObject("BarButtonItem24.Glyph"), System.Drawing.Image)
        Me.BarButtonItem24.Id = 171
        Me.BarButtonItem24.LargeGlyph = CType(resources.GetObject("BarButtonItem24.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem26.Glyph = CType(resources.GetObject("BarButtonItem26.Glyph"), System.Drawing.Image)
        Me.BarButtonItem26.Id = 1
        Me.BarButtonItem26.LargeGlyph = CType(resources.GetObject("BarButtonItem26.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem5)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem6, True)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem7)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem8)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem9)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarButtonItem30)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 790)
        Me.RibbonStatusBar1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1106, 40)
        '
        'BarStaticItem5
        '
        Me.BarStaticItem5.Glyph = CType(resources.GetObject("BarStaticItem5.Glyph"), System.Drawing.Image)
        Me.BarStaticItem5.Id = 36
        Me.BarStaticItem5.LargeGlyph = CType(resources.GetObject("BarStaticItem5.LargeGlyph"), System.Drawing.Image)
        Me.BarStaticItem5.Name = "BarStaticItem5"
        Me.BarStaticItem5.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem6
        '
        Me.BarStaticItem6.Glyph = CType(resources.GetObject("BarStaticItem6.Glyph"), System.Drawing.Image)
        Me.BarStaticItem6.Id = 37
        Me.BarStaticItem6.LargeGlyph = CType(resources.GetObject("BarStaticItem6.LargeGlyph"), System.Drawing.Image)
        Me.BarStaticItem6.Name = "BarStaticItem6"
        Me.BarStaticItem6.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem7
        '
        Me.BarStaticItem7.Id = 38
        Me.BarStaticItem7.Name = "BarStaticItem7"
        Me.BarStaticItem7.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem8
        '
        Me.BarStaticItem8.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarStaticItem8.Id = 166
        Me.BarStaticItem8.Name = "BarStaticItem8"
        Me.BarStaticItem8.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem9
        '
        Me.BarStaticItem9.Id = 170
        Me.BarStaticItem9.Name = "BarStaticItem9"
        Me.BarStaticItem9.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem30.Caption = "www.vendor.example"
        Me.BarButtonItem30.Glyph = CType(resources.GetObject("BarButtonItem30.Glyph"), System.Drawing.Image)
        Me.BarButtonItem30.Id = 167
        Me.BarButtonItem30.LargeGlyph = CType(resources.GetObject("BarButtonItem30.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem30.Name = "BarButtonItem30"
        '
        'BarSubItem5
        '
        Me.BarSubItem5.Glyph = CType(resources.GetObject("BarSubItem5.Glyph"), System.Drawing.Image)
        Me.BarSubItem5.Id = 5
        Me.BarSubItem5.LargeGlyph = CType(resources.GetObject("BarSubItem5.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem5.Name = "BarSubItem5"
        '
        'BarSubItem21
        '
        Me.BarSubItem21.Glyph = CType(resources.GetObject("BarSubItem21.Glyph"), System.Drawing.Image)
        Me.BarSubItem21.Hint = "Yardım"
        Me.BarSubItem21.Id = 7
        Me.BarSubItem21.LargeGlyph = CType(resources.GetObject("BarSubItem21.LargeGlyph"), System.Drawing.Image)
        Me.BarSubItem21.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem31), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem32)})
        Me.BarSubItem21.Name = "BarSubItem21"
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "Hakkında"
        Me.BarButtonItem31.Id = 17
        Me.BarButtonItem31.Name = "BarButtonItem31"
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "Program Kayıt"
        Me.BarButtonItem32.Id = 15
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "Yardım"
        Me.BarButtonItem33.Id = 14
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "Görüş ve Öneri"
        Me.BarButtonItem34.Id = 16
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "BarButtonItem11"
        Me.BarButtonItem35.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem35.Id = 20
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'BarButtonItem36
        '
        Me.BarButtonItem36.Glyph = CType(resources.GetObject("BarButtonItem36.Glyph"), System.Drawing.Image)
        Me.BarButtonItem36.Hint = "Veritabanı Ayarları"
        Me.BarButtonItem36.Id = 21
        Me.BarButtonItem36.LargeGlyph = CType(resources.GetObject("BarButtonItem36.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem36.Name = "BarButtonItem36"
        '
        'BarStaticItem12
        '
        Me.BarStaticItem12.Id = 25
        Me.BarStaticItem12.Name = "BarStaticItem12"
        Me.BarStaticItem12.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem13
        '
        Me.BarStaticItem13.Id = 31
        Me.BarStaticItem13.Name = "BarStaticItem13"
        Me.BarStaticItem13.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem14
        '
        Me.BarStaticItem14.Id = 32
        Me.BarStaticItem14.Name = "BarStaticItem14"
        Me.BarStaticItem14.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarButtonItem37
        '
        Me.BarButtonItem37.Caption = "Malzeme Mamul Kartları"
        Me.BarButtonItem37.Glyph = CType(resources.GetObject("BarButtonItem37.Glyph"), System.Drawing.Image)
        Me.BarButtonItem37.Id = 4
        Me.BarButtonItem37.LargeGlyph = CType(resources.GetObject("BarButtonItem37.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem37.Name = "BarButtonItem37"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem38.Id = 8
        Me.BarButtonItem38.LargeGlyph = CType(resources.GetObject("BarButtonItem38.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem38.Name = "BarButtonItem38"
        Me.BarButtonItem38.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarButtonItem38.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "BarButtonItem15"
        Me.BarButtonItem39.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem39.Id = 12
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "Reçete"
        Me.BarButtonItem40.Glyph = CType(resources.GetObject("BarButtonItem40.Glyph"), System.Drawing.Image)
        Me.BarButtonItem40.Id = 17
        Me.BarButtonItem40.LargeGlyph = CType(resources.GetObject("BarButtonItem40.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem40.LargeWidth = 70
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "Rapor Tasarımları"
        Me.BarButtonItem41.Id = 26
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'BarButtonItem42
        '
        Me.BarButtonItem42.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem42.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem42.Glyph = CType(resources.GetObject("BarButtonItem42.Glyph"), System.Drawing.Image)
        Me.BarButtonItem42.Id = 27
        Me.BarButtonItem42.LargeGlyph = CType(resources.GetObject("BarButtonItem42.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem42.LargeWidth = 100
        Me.BarButtonItem42.Name = "BarButtonItem42"
        '
        'BarButtonItem43
        '
        Me.BarButtonItem43.Caption = "Hızlı Üretim"
        Me.BarButtonItem43.Id = 28
        Me.BarButtonItem43.Name = "BarButtonItem43"
        '
        'BarButtonItem44
        '
        Me.BarButtonItem44.Caption = "BarButtonItem20"
        Me.BarButtonItem44.Id = 30
        Me.BarButtonItem44.Name = "BarButtonItem44"
        '
        'BarButtonItem45
        '
        Me.BarButtonItem45.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem45.Caption = "Üretim Reçeteleri"
        Me.BarButtonItem45.Glyph = CType(resources.GetObject("BarButtonItem45.Glyph"), System.Drawing.Image)
        Me.BarButtonItem45.Id = 33
        Me.BarButtonItem45.LargeGlyph = CType(resources.GetObject("BarButtonItem45.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem45.LargeWidth = 100
        Me.BarButtonItem45.Name = "BarButtonItem45"
        '
        'BarButtonItem46
        '
        Me.BarButtonItem46.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem46.Caption = "Hızlı Üretim"
        Me.BarButtonItem46.Glyph = CType(resources.GetObject("BarButtonItem46.Glyph"), System.Drawing.Image)
        Me.BarButtonItem46.Id = 34
        Me.BarButtonItem46.LargeGlyph = CType(resources.GetObject("BarButtonItem46.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem46.LargeWidth = 100
        Me.BarButtonItem46.Name = "BarButtonItem46"
        '
        'BarButtonItem47
        '
        Me.BarButtonItem47.Caption = "Masraf Listesi"
        Me.BarButtonItem47.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem47.Glyph = CType(resources.GetObject("BarButtonItem47.Glyph"), System.Drawing.Image)
        Me.BarButtonItem47.Id = 35
        Me.BarButtonItem47.LargeGlyph = CType(resources.GetObject("BarButtonItem47.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem47.LargeWidth = 100
        Me.BarButtonItem47.Name = "BarButtonItem47"
        '
        'BarButtonItem48
        '
        Me.BarButtonItem48.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem48.Glyph = CType(resources.GetObject("BarButtonItem48.Glyph"), System.Drawing.Image)
        Me.BarButtonItem48.Hint = "Kullanıcılar"
        Me.BarButtonItem48.Id = 39
        Me.BarButtonItem48.LargeGlyph = CType(resources.GetObject("BarButtonItem48.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem48.Name = "BarButtonItem48"
        '
        'BarButtonItem49
        '
        Me.BarButtonItem49.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem49.Glyph = CType(resources.GetObject("BarButtonItem49.Glyph"), System.Drawing.Image)
        Me.BarButtonItem49.Hint = "Program Tema"
        Me.BarButtonItem49.Id = 159
        Me.BarButtonItem49.LargeGlyph = CType(resources.GetObject("BarButtonItem49.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem49.Name = "BarButtonItem49"
        '
        'BarButtonItem50
        '
        Me.BarButtonItem50.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem50.Glyph = CType(resources.GetObject("BarButtonItem50.Glyph"), System.Drawing.Image)
        Me.BarButtonItem50.Hint = "Yazdırma Tasarımı"
        Me.BarButtonItem50.Id = 160
        Me.BarButtonItem50.LargeGlyph = CType(resources.GetObject("BarButtonItem50.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem50.Name = "BarButtonItem50"
        '
        'BarButtonItem51
        '
        Me.BarButtonItem51.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem51.Glyph = CType(resources.GetObject("BarButtonItem51.Glyph"), System.Drawing.Image)
        Me.BarButtonItem51.Hint = "Log Kayıtları"
        Me.BarButtonItem51.Id = 162
        Me.BarButtonItem51.LargeGlyph = CType(resources.GetObject("BarButtonItem51.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem51.Name = "BarButtonItem51"
        '
        'BarButtonItem52
        '
        Me.BarButtonItem52.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem52.Glyph = CType(resources.GetObject("BarButtonItem52.Glyph"), System.Drawing.Image)
        Me.BarButtonItem52.Hint = "Kullanıcı Değiştir"
        Me.BarButtonItem52.Id = 163
        Me.BarButtonItem52.LargeGlyph = CType(resources.GetObject("BarButtonItem52.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem52.Name = "BarButtonItem52"
        '
        'BarButtonItem53
        '
        Me.BarButtonItem53.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem53.Glyph = CType(resources.GetObject("BarButtonItem53.Glyph"), System.Drawing.Image)
        Me.BarButtonItem53.Hint = "Ayarlar"
        Me.BarButtonItem53.Id = 164
        Me.BarButtonItem53.LargeGlyph = CType(resources.GetObject("BarButtonItem53.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem53.Name = "BarButtonItem53"
        '
        'BarButtonItem54
        '
        Me.BarButtonItem54.Caption = "BarButtonItem29"
        Me.BarButtonItem54.Id = 165
        Me.BarButtonItem54.Name = "BarButtonItem54"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabbedMdiManager1.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.XtraTabbedMdiManager1.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InAllTabPageHeaders
        Me.XtraTabbedMdiManager1.MdiParent = Nothing
        '
        'DockManager1
        '
        Me.DockManager1.Form = Me
        Me.DockManager1.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DockPanel3})
        Me.DockManager1.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'DockPanel3
        '
        Me.DockPanel3.Controls.Add(Me.DockPanel3_Container)
        Me.DockPanel3.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DockPanel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DockPanel3.ID = New System.Guid("544ac545-c96b-4637-af23-5c123e3a92b3")
        Me.DockPanel3.Image = CType(resources.GetObject("DockPanel3.Image"), System.Drawing.Image)
        Me.DockPanel3.Location = New System.Drawing.Point(0, 34)
        Me.DockPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.DockPanel3.Name = "DockPanel3"
        Me.DockPanel3.Options.AllowDockAsTabbedDocument = False
        Me.DockPanel3.Options.AllowDockBottom = False
        Me.DockPanel3.Options.AllowDockFill = False
        Me.DockPanel3.Options.AllowDockLeft = False
        Me.DockPanel3.Options.AllowDockRight = False
        Me.DockPanel3.Options.AllowDockTop = False
        Me.DockPanel3.Options.AllowFloating = False
        Me.DockPanel3.Options.FloatOnDblClick = False
        Me.DockPanel3.Options.ShowCloseButton = False
        Me.DockPanel3.Options.ShowMaximizeButton = False
        Me.DockPanel3.OriginalSize = New System.Drawing.Size(220, 200)
        Me.DockPanel3.Size = New System.Drawing.Size(220, 756)
        Me.DockPanel3.TabStop = False
        Me.DockPanel3.Text = "Menu"
        '
        'DockPanel3_Container
        '
        Me.DockPanel3_Container.Controls.Add(Me.NavBarControl1)
        Me.DockPanel3_Container.Location = New System.Drawing.Point(5, 27)
        Me.DockPanel3_Container.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DockPanel3_Container.Name = "DockPanel3_Container"
        Me.DockPanel3_Container.Size = New System.Drawing.Size(208, 724)
        Me.DockPanel3_Container.TabIndex = 0
        '
        'NavBarControl1
        '
        Me.NavBarControl1.ActiveGroup = Me.jalvirogrup
        Me.NavBarControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavBarControl1.ExplorerBarShowGroupButtons = False
        Me.NavBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.jguargrubu, Me.jalvirogrup, Me.hayakimyagrup, Me.isisgrup, Me.kkbgrup, Me.talrarelgrup})
        Me.NavBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.NavBarItem1, Me.NavBarItem2, Me.NavBarItem3, Me.NavBarItem4, Me.jalvirofatura, Me.jalvirocarifis, Me.ralvilorfatura, Me.NavBarItem5, Me.NavBarItem6, Me.NavBarItem7, Me.NavBarItem8, Me.NavBarItem9, Me.NavBarItem10, Me.talrarelfaturaaktarimi})
        Me.NavBarControl1.Location = New System.Drawing.Point(0, 0)
        Me.NavBarControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.NavBarControl1.Name = "NavBarControl1"
        Me.NavBarControl1.OptionsNavPane.ExpandedWidth = 208
        Me.NavBarControl1.PaintStyleKind = DevExpress.XtraNavBar.NavBarViewKind.ExplorerBar
        Me.NavBarControl1.Size = New System.Drawing.Size(208, 724)
        Me.NavBarControl1.SkinExplorerBarViewScrollStyle = DevExpress.XtraNavBar.SkinExplorerBarViewScrollStyle.SmallButtons
        Me.NavBarControl1.TabIndex = 0
        Me.NavBarControl1.Text = "NavBarControl1"
        '
        'jalvirogrup
        '
        Me.jalvirogrup.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.jalvirogrup.Appearance.Options.UseFont = True
        Me.jalvirogrup.Caption = "Voyage(JalviRo)"
        Me.jalvirogrup.Expanded = True
        Me.jalvirogrup.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.jalvirogrup.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.jalvirofatura), New DevExpress.XtraNavBar.NavBarItemLink(Me.jalvirocarifis)})
        Me.jalvirogrup.Name = "jalvirogrup"
        '
        'jalvirofatura
        '
        Me.jalvirofatura.Caption = "Fatura Aktarım"
        Me.jalvirofatura.Name = "jalvirofatura"
        Me.jalvirofatura.SmallImage = CType(resources.GetObject("jalvirofatura.SmallImage"), System.Drawing.Image)
        '
        'jalvirocarifis
        '
        Me.jalvirocarifis.Caption = "Cari Hesap Fiş Aktarımı"
        Me.jalvirocarifis.Name = "jalvirocarifis"
        Me.jalvirocarifis.SmallImage = CType(resources.GetObject("jalvirocarifis.SmallImage"), System.Drawing.Image)
        '
        'hayakimyagrup
        '
        Me.hayakimyagrup.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.hayakimyagrup.Appearance.Options.UseFont = True
        Me.hayakimyagrup.Caption = "SDR(RalviLor)"
        Me.hayakimyagrup.Expanded = True
        Me.hayakimyagrup.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.hayakimyagrup.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.ralvilorfatura)})
        Me.hayakimyagrup.Name = "hayakimyagrup"
        '
        'ralvilorfatura
        '
        Me.ralvilorfatura.Caption = "Fatura Aktarım"
        Me.ralvilorfatura.Name = "ralvilorfatura"
        Me.ralvilorfatura.SmallImage = CType(resources.GetObject("ralvilorfatura.SmallImage"), System.Drawing.Image)
        '
        'isisgrup
        '
        Me.isisgrup.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.isisgrup.Appearance.Options.UseFont = True
        Me.isisgrup.Caption = "DRAVIRIO - BSS"
        Me.isisgrup.Expanded = True
        Me.isisgrup.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.isisgrup.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem7), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem8), New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem9)})
        Me.isisgrup.Name = "isisgrup"
        '
        'NavBarItem7
        '
        Me.NavBarItem7.Caption = "Fatura Aktarımı"
        Me.NavBarItem7.Name = "NavBarItem7"
        Me.NavBarItem7.SmallImage = CType(resources.GetObject("NavBarItem7.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem8
        '
        Me.NavBarItem8.Caption = "Cari Aktarım"
        Me.NavBarItem8.Name = "NavBarItem8"
        Me.NavBarItem8.SmallImage = CType(resources.GetObject("NavBarItem8.SmallImage"), System.Drawing.Image)
        '
        'NavBarItem9
        '
        Me.NavBarItem9.Caption = "Hizmet/Malzeme Kartı Aktarımı"
        Me.NavBarItem9.Name = "NavBarItem9"
        Me.NavBarItem9.SmallImage = CType(resources.GetObject("NavBarItem9.SmallImage"), System.Drawing.Image)
        '
        'kkbgrup
        '
        Me.kkbgrup.Caption = "KOOPERATİF BİRLİĞİ"
        Me.kkbgrup.Expanded = True
        Me.kkbgrup.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.NavBarItem10)})
        Me.kkbgrup.Name = "kkbgrup"
        '
        'NavBarItem10
        '
        Me.NavBarItem10.Caption = "Müstahsil Makbuzu Aktarım"
        Me.NavBarItem10.Name = "NavBarItem10"
        Me.NavBarItem10.SmallImage = CType(resources.GetObject("NavBarItem10.SmallImage"), System.Drawing.Image)
        '
        'talrarelgrup
        '
        Me.talrarelgrup.Caption = "VELRENIA BOS"
        Me.talrarelgrup.Expanded = True
        Me.talrarelgrup.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.talrarelfaturaaktarimi)})
        Me.talrarelgrup.Name = "talrarelgrup"
        '
        'talrarelfaturaaktarimi
        '
        Me.talrarelfaturaaktarimi.Caption = "Fatura Aktarımı"
        Me.talrarelfaturaaktarimi.Name = "talrarelfaturaaktarimi"
        Me.talrarelfaturaaktarimi.SmallImage = CType(resources.GetObject("talrarelfaturaaktarimi.SmallImage"), System.Drawing.Image)
        '
        'anaform
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1106, 830)
        Me.Controls.Add(Me.DockPanel3)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(958, 439)
        Me.Name = "anaform"
        Me.Ribbon = Me.RibbonControl1
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar1
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RecentlyUsedItemsComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ımageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockPanel3.ResumeLayout(False)
        Me.DockPanel3_Container.ResumeLayout(False)
        CType(Me.NavBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
