' Stand-in for DevExpress XtraBars (bars, ribbon, status bar, popup menus, docking): bars and the ribbon's
' quick-access toolbar become ToolStrips, the status bar a StatusStrip, popup menus ContextMenuStrips; a
' click on any of them raises the item's ItemClick.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars

Namespace DevExpress.XtraBars
    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink
        Public Sub New(item As BarItem, link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub
    End Class
    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItem
        Inherits Component
        Public Event ItemClick As ItemClickEventHandler
        Friend Event Changed As EventHandler
        Private captionText As String = ""
        Private shown As BarItemVisibility = BarItemVisibility.Always
        Private isEnabled As Boolean = True
        Public Property Id As Integer
        Public Property Name As String
        Public Property Hint As String
        Public Property Glyph As Image
        Public Property LargeGlyph As Image
        Public Property ImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
        Public Property Tag As Object
        Public Property Appearance As Object = New Bag
        Public Property ImageOptions As Object = New Bag
        Public Property ItemAppearance As Object = New Bag
        Public Property Manager As BarManager
        Public Property Caption As String
            Get
                Return captionText
            End Get
            Set(value As String)
                captionText = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return shown
            End Get
            Set(value As BarItemVisibility)
                shown = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return isEnabled
            End Get
            Set(value As Boolean)
                isEnabled = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, New BarItemLink(Me)))
        End Sub

        ' The ToolStrip element that shows this item; it follows Caption, Visibility and Enabled.
        Friend Overridable Function CreateToolItem() As ToolStripItem
            Dim t As ToolStripItem = If(TypeOf Me Is BarStaticItem, CType(New ToolStripLabel, ToolStripItem), New ToolStripButton)
            Bind(t)
            AddHandler t.Click, Sub() PerformClick()
            Return t
        End Function
        Protected Sub Bind(t As ToolStripItem)
            Dim update = Sub()
                             t.Text = If(String.IsNullOrEmpty(captionText), Hint, captionText)
                             t.ToolTipText = Hint
                             t.Image = If(Glyph, LargeGlyph)
                             t.Visible = shown <> BarItemVisibility.Never AndAlso shown <> BarItemVisibility.OnlyInCustomizing
                             t.Enabled = isEnabled
                         End Sub
            update()
            AddHandler Changed, Sub() update()
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property ButtonStyle As BarButtonStyle
        ''' <summary>
        ''' Down is only stored and a click never changes it, whereas in DevExpress a button whose
        ''' ButtonStyle is Check toggles Down when clicked.
        ''' </summary>
        Public Property Down As Boolean
        Public Property ActAsDropDown As Boolean
        Public Property DropDownControl As Object
    End Class
    Public Class BarLargeButtonItem
        Inherits BarButtonItem
    End Class
    Public Class BarCheckItem
        Inherits BarItem
        ''' <summary>
        ''' Checked is only stored: a click raises ItemClick but never toggles it, and no
        ''' CheckedChanged event exists, whereas a DevExpress BarCheckItem flips Checked on each
        ''' click.
        ''' </summary>
        Public Property Checked As Boolean
    End Class
    Public Class BarStaticItem
        Inherits BarItem
        Public Property TextAlignment As StringAlignment
    End Class
    Public Class BarEditItem
        Inherits BarItem
        Public Property Edit As RepositoryItem
        ''' <summary>
        ''' EditValue is only stored: the item shows as a plain tool strip button with no editor, so
        ''' the user cannot change it, unlike DevExpress, which shows the Edit repository item in
        ''' place.
        ''' </summary>
        Public Property EditValue As Object
        Public Property Width As Integer
        Public Property EditWidth As Integer
    End Class
    Public Class BarListItem
        Inherits BarItem
    End Class
    Public Class BarToolbarsListItem
        Inherits BarItem
    End Class
    Public Class BarMdiChildrenListItem
        Inherits BarItem
    End Class

    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub AddItem(item As BarItem)
            ItemLinks.Add(item)
        End Sub
        Friend Overrides Function CreateToolItem() As ToolStripItem
            Dim t As New ToolStripDropDownButton
            Bind(t)
            For Each item In LinksPersistInfo.Select(Function(l) l.Item).Concat(ItemLinks.Select(Function(l) l.Item))
                t.DropDownItems.Add(item.CreateToolItem())
            Next
            Return t
        End Function
    End Class

    Public Class BarItemLink
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Sub New(item As BarItem, Optional beginGroup As Boolean = False)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class BarItemLinkCollection
        Inherits List(Of BarItemLink)
        Public Overloads Function Add(item As BarItem, Optional beginGroup As Boolean = False) As BarItemLink
            Dim link As New BarItemLink(item, beginGroup)
            MyBase.Add(link)
            Return link
        End Function
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Sub New(item As BarItem, Optional beginGroup As Boolean = False)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, style As BarItemPaintStyle)
            Me.Item = item
        End Sub
        ''' <summary>
        ''' The caption, width, glyph and paint style given here are dropped and only the item and
        ''' the group break are kept, whereas DevExpress applies the ones the userDefine flags name
        ''' to the link.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean, Optional p1 As Boolean = True, Optional p2 As Boolean = True, Optional width As Integer = 0, Optional glyph As Image = Nothing, Optional style As BarItemPaintStyle = BarItemPaintStyle.Standard)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
        Public Overloads Sub AddRange(links As LinkPersistInfo())
            MyBase.AddRange(links)
        End Sub
    End Class

    Friend Module ToolItems
        Friend Sub Fill(target As ToolStripItemCollection, links As IEnumerable(Of LinkPersistInfo))
            For Each link In links
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                target.Add(link.Item.CreateToolItem())
            Next
        End Sub
    End Module

    Public Class Bar
        Inherits Component
        Public Property BarName As String
        Public Property Text As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property FloatLocation As Point
        Public Property OptionsBar As Object = New Bag
        Public Property Appearance As Object = New Bag
        ''' <summary>
        ''' CreateStrip never reads Visible, so a bar set to hidden is still shown here, unlike
        ''' DevExpress, which hides it.
        ''' </summary>
        Public Property Visible As Boolean = True
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Sub New()
        End Sub
        ''' <summary>
        ''' The manager is ignored, so the bar is not put in its Bars list and BarManager.Build
        ''' never shows it, whereas DevExpress adds a bar made this way to the manager's Bars.
        ''' </summary>
        Public Sub New(manager As BarManager)
        End Sub
        Friend Function CreateStrip() As ToolStrip
            Dim strip As ToolStrip = If(DockStyle = BarDockStyle.Bottom, New StatusStrip, New ToolStrip)
            ' Every dock style but Bottom, Left and Right included, docks the strip at the top,
            ' and DockRow, DockCol and FloatLocation are not read, whereas DevExpress places the
            ' bar on the side, row and column given.
            strip.Dock = If(DockStyle = BarDockStyle.Bottom, System.Windows.Forms.DockStyle.Bottom, System.Windows.Forms.DockStyle.Top)
            Fill(strip.Items, LinksPersistInfo)
            Return strip
        End Function
    End Class

    Public Class BarDockControl
        Inherits Control
        Public Property Manager As BarManager
    End Class
    Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    ' Builds a tool strip for each bar when its form loads.
    Public Class BarManager
        Inherits Component
        Private host As Control
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MaxItemId As Integer
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property Controller As Object
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Form As Control
            Get
                Return host
            End Get
            Set(value As Control)
                host = value
                If value IsNot Nothing Then AddHandler value.HandleCreated, AddressOf Build
            End Set
        End Property
        ''' <summary>
        ''' Strips are built once, on the first HandleCreated, from the bars listed at that moment;
        ''' a bar added or changed later is not shown, unlike DevExpress, which updates its bars at
        ''' run time.
        ''' </summary>
        Private Sub Build(sender As Object, e As EventArgs)
            RemoveHandler host.HandleCreated, AddressOf Build
            For Each b In Bars
                host.Controls.Add(b.CreateStrip())
            Next
        End Sub
    End Class

    Public Class PopupMenu
        Inherits Component
        Public Property Name As String
        Public Property Manager As BarManager
        Public Property Ribbon As Object
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Sub ShowPopup(p As Point)
            Dim menu As New ContextMenuStrip
            Fill(menu.Items, LinksPersistInfo)
            For Each l In ItemLinks
                menu.Items.Add(l.Item.CreateToolItem())
            Next
            menu.Show(p)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Class RibbonForm
        Inherits DevExpress.XtraEditors.XtraForm
        Public Property Ribbon As RibbonControl
        Public Property StatusBar As RibbonStatusBar
        Public Property AllowFormGlass As DefaultBoolean
    End Class

    Public Class RibbonQuickAccessToolbar
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property ShowCustomizeItem As Boolean
    End Class

    ' The ribbon shows its quick-access toolbar and its pages' items as one tool strip.
    Public Class RibbonControl
        Inherits ToolStrip
        Public ReadOnly Property Toolbar As New RibbonQuickAccessToolbar
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property Categories As New List(Of RibbonPageCategory)
        Public ReadOnly Property PageCategories As New List(Of RibbonPageCategory)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property ExpandCollapseItem As BarItem = New BarButtonItem
        Public Property ApplicationButtonDropDownControl As Object
        Public Property StatusBar As RibbonStatusBar
        Public Property MaxItemId As Integer
        Public Property Images As Object
        Public Property LargeImages As Object
        Public Property RibbonStyle As RibbonControlStyle
        Public Property ShowPageHeadersMode As ShowPageHeadersMode
        Public Property Minimized As Boolean
        Public ReadOnly Property QuickToolbarItemLinks As BarItemLinkCollection
            Get
                Return Toolbar.ItemLinks
            End Get
        End Property
        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            Dock = DockStyle.Top
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Items.Count > 0 AndAlso MyBase.Items.Count > 0 Then Return
            For Each link In Toolbar.ItemLinks
                If link.BeginGroup Then MyBase.Items.Add(New ToolStripSeparator)
                MyBase.Items.Add(link.Item.CreateToolItem())
            Next
            For Each page In Pages
                For Each group In page.Groups
                    For Each link In group.ItemLinks
                        MyBase.Items.Add(link.Item.CreateToolItem())
                    Next
                Next
            Next
        End Sub
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
        Public Property Ribbon As RibbonControl
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If MyBase.Items.Count > 0 Then Return
            For Each link In ItemLinks
                MyBase.Items.Add(link.Item.CreateToolItem())
            Next
        End Sub
    End Class

    Public Class RibbonPage
        Inherits Component
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
    End Class
    Public Class RibbonPageGroup
        Inherits Component
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property ItemLinks As New BarItemLinkCollection
    End Class
    Public Class RibbonPageCategory
        Inherits Component
        Public Property Name As String
        Public Property Text As String
        Public Property Color As Color
        Public ReadOnly Property Pages As New List(Of RibbonPage)
    End Class
    Public Class BackstageViewButtonItem
        Inherits Component
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking
    Public Class ControlContainer
        Inherits Panel
    End Class

    Public Class DockPanel
        Inherits Panel
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property Options As Object = New Bag
        Public Property Appearance As Object = New Bag
        Public Property FloatVertical As Boolean
        Public Property SavedDock As DockingStyle
        Public Shadows Property Dock As DockingStyle
            Get
                Return CType(MyBase.Dock, DockingStyle)
            End Get
            Set(value As DockingStyle)
                MyBase.Dock = CType(value, DockStyle)
            End Set
        End Property
    End Class

    Public Class DockManager
        Inherits Component
        Public Property Form As Control
        Public ReadOnly Property RootPanels As New List(Of DockPanel)
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraReports.UserDesigner
    ' The report designer's bars and panels: shown nowhere, kept so the forms that declare them build.
    Public Class CommandBarItem
        Inherits BarButtonItem
        Public Property Command As ReportCommand
        Public Property UncheckedCommand As ReportCommand
    End Class
    Public Class CommandColorBarItem
        Inherits CommandBarItem
    End Class
    Public Class CommandBarCheckItem
        Inherits CommandBarItem
        Public Property Checked As Boolean
        Public Property CheckedCommand As ReportCommand
    End Class
    Public Class DesignBar
        Inherits Bar
    End Class
    Public Class XRZoomBarEditItem
        Inherits BarEditItem
    End Class
    Public Class XRBarToolbarsListItem
        Inherits BarItem
    End Class
    Public Class BarDockPanelsListItem
        Inherits BarItem
    End Class
    Public Class BarReportTabButtonsListItem
        Inherits BarItem
    End Class
    Public Class DesignRepositoryItemComboBox
        Inherits RepositoryItemComboBox
    End Class
    Public Class RecentlyUsedItemsComboBox
        Inherits RepositoryItemComboBox
    End Class
    Public Class DesignControlContainer
        Inherits DevExpress.XtraBars.Docking.ControlContainer
    End Class
    Public Class ErrorListDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
    End Class
    Public Class FieldListDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
    End Class
    Public Class GroupAndSortDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
    End Class
    Public Class PropertyGridDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
    End Class
    Public Class ReportExplorerDockPanel
        Inherits DevExpress.XtraBars.Docking.DockPanel
    End Class
End Namespace
