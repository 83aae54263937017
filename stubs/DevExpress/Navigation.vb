' Stand-in for DevExpress XtraNavBar, XtraTabbedMdi and XtraTab: the nav bar lists its visible groups'
' items as links that raise LinkClicked; the tabbed MDI manager keeps one page per MDI child of its form.
Imports DevExpress.Utils

Namespace DevExpress.XtraNavBar
    Public Class NavBarLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property Link As NavBarItemLink
        Public Sub New(link As NavBarItemLink)
            Me.Link = link
        End Sub
    End Class
    Public Delegate Sub NavBarLinkEventHandler(sender As Object, e As NavBarLinkEventArgs)

    Public Class NavBarItem
        Inherits Component
        Public Event LinkClicked As NavBarLinkEventHandler
        Public Property Caption As String
        Public Property Name As String
        Public Property SmallImage As Image
        Public Property LargeImage As Image
        Public Property Hint As String
        Public Property Appearance As Object = New Bag
        Public Property ImageOptions As Object = New Bag
        Friend Sub RaiseLinkClicked(link As NavBarItemLink)
            RaiseEvent LinkClicked(Me, New NavBarLinkEventArgs(link))
        End Sub
    End Class

    Public Class NavBarItemLink
        Public ReadOnly Property Item As NavBarItem
        Public Sub New(item As NavBarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class NavBarGroup
        Inherits Component
        Friend Event Changed As EventHandler
        Private shown As Boolean = True
        Public Property Caption As String
        Public Property Name As String
        Public Property Expanded As Boolean
        Public Property GroupStyle As NavBarGroupStyle
        Public Property SmallImage As Image
        Public Property LargeImage As Image
        Public Property Appearance As Object = New Bag
        Public ReadOnly Property ItemLinks As New List(Of NavBarItemLink)
        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class NavBarControl
        Inherits FlowLayoutPanel
        Public ReadOnly Property Groups As New GroupCollection With {.Owner = Me}
        Public ReadOnly Property Items As New List(Of NavBarItem)
        Public Property ActiveGroup As NavBarGroup
        Public Property OptionsNavPane As Object = New Bag
        Public Property Appearance As Object = New Bag
        Public Property PaintStyleKind As Object
        Public Property View As Object = New Bag
        Public Property ExplorerBarShowGroupButtons As Boolean
        Public Property SkinExplorerBarViewScrollStyle As SkinExplorerBarViewScrollStyle
        Public Property DragDropFlags As NavBarDragDrop
        Public Sub New()
            FlowDirection = FlowDirection.TopDown
            WrapContents = False
            AutoScroll = True
        End Sub
        ''' <summary>
        ''' Unlike DevExpress, Expanded and ActiveGroup have no effect here: every visible group is
        ''' listed as a bold caption followed by all its item links, and the whole list is recreated
        ''' on each call.
        ''' </summary>
        Friend Sub Rebuild()
            Controls.Clear()
            For Each g In Groups.Where(Function(x) x.Visible)
                Controls.Add(New Label With {.Text = g.Caption, .AutoSize = True, .Font = New Font(Font, FontStyle.Bold)})
                For Each l In g.ItemLinks
                    Dim link = l
                    Dim a As New LinkLabel With {.Text = l.Item.Caption, .AutoSize = True, .Tag = l}
                    AddHandler a.LinkClicked, Sub() link.Item.RaiseLinkClicked(link)
                    Controls.Add(a)
                Next
            Next
        End Sub
    End Class

    Public Class GroupCollection
        Inherits List(Of NavBarGroup)
        Friend Owner As NavBarControl
        ''' <summary>
        ''' Only groups passed through AddRange have their Visible changes hooked to Rebuild; a
        ''' group added with Add or Insert is not shown until some later rebuild runs, whereas
        ''' DevExpress shows it at once.
        ''' </summary>
        Public Overloads Sub AddRange(groups As NavBarGroup())
            MyBase.AddRange(groups)
            For Each g In groups
                AddHandler g.Changed, Sub() Owner.Rebuild()
            Next
            Owner.Rebuild()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTabbedMdi
    Public Class XtraMdiTabPage
        Public ReadOnly Property MdiChild As Form
        Public Property Tooltip As String
        Public Property Image As Image
        Public Sub New(child As Form)
            MdiChild = child
        End Sub
        Public Property Text As String
            Get
                Return MdiChild.Text
            End Get
            Set(value As String)
                MdiChild.Text = value
            End Set
        End Property
    End Class

    ' Keeps one page per MDI child of MdiParent, in the order they opened, and shows them as tabs.
    Public Class XtraTabbedMdiManager
        Inherits Component
        Private parent As Form
        Private ReadOnly strip As New TabControl With {.Dock = DockStyle.Top, .Height = 24}
        Public ReadOnly Property Pages As New List(Of XtraMdiTabPage)
        Public Property ShowToolTips As DefaultBoolean
        Public Property ClosePageButtonShowMode As DevExpress.XtraTab.ClosePageButtonShowMode
        Public Property BorderStyle As Object
        Public Property BorderStylePage As Object
        Public Property Appearance As Object = New Bag
        Public Property AppearancePage As Object = New Bag
        Public Sub New()
            AddHandler strip.SelectedIndexChanged, Sub() If strip.SelectedIndex >= 0 AndAlso strip.SelectedIndex < Pages.Count Then SelectedPage = Pages(strip.SelectedIndex)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub
        Public Property MdiParent As Form
            Get
                Return parent
            End Get
            Set(value As Form)
                If parent IsNot Nothing Then RemoveHandler parent.MdiChildActivate, AddressOf Track
                parent = value
                If value Is Nothing Then Return
                AddHandler value.MdiChildActivate, AddressOf Track
                If Not value.Controls.Contains(strip) Then value.Controls.Add(strip)
                Track(value, EventArgs.Empty)
            End Set
        End Property
        Public Property SelectedPage As XtraMdiTabPage
            Get
                Dim active = parent?.ActiveMdiChild
                Return Pages.FirstOrDefault(Function(p) p.MdiChild Is active)
            End Get
            Set(value As XtraMdiTabPage)
                If value Is Nothing Then Return
                value.MdiChild.Activate()
                strip.SelectedIndex = Pages.IndexOf(value)
            End Set
        End Property
        Private Sub Track(sender As Object, e As EventArgs)
            For Each child In parent.MdiChildren
                If Pages.Any(Function(p) p.MdiChild Is child) Then Continue For
                Dim page As New XtraMdiTabPage(child)
                Pages.Add(page)
                strip.TabPages.Add(New TabPage(child.Text))
                child.WindowState = FormWindowState.Maximized
                AddHandler child.FormClosed, Sub()
                                                 Dim i = Pages.IndexOf(page)
                                                 If i < 0 Then Return
                                                 Pages.RemoveAt(i)
                                                 strip.TabPages.RemoveAt(i)
                                             End Sub
                AddHandler child.TextChanged, Sub() strip.TabPages(Pages.IndexOf(page)).Text = child.Text
            Next
            Dim current = SelectedPage
            If current IsNot Nothing Then strip.SelectedIndex = Pages.IndexOf(current)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits TabPage
        Public Property Appearance As Object = New Bag
        ''' <summary>
        ''' Unlike DevExpress, where false hides the page's tab, this maps to TabPage.Visible, which
        ''' WinForms does not use to hide a tab header, so the tab stays listed.
        ''' </summary>
        Public Property PageVisible As Boolean
            Get
                Return Visible
            End Get
            Set(value As Boolean)
                Visible = value
            End Set
        End Property
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Public Property Appearance As Object = New Bag
        Public Property AppearancePage As Object = New Bag
        Public Property SelectedTabPage As TabPage
            Get
                Return SelectedTab
            End Get
            Set(value As TabPage)
                SelectedTab = value
            End Set
        End Property
    End Class
End Namespace
