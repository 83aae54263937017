' Stand-in for DevExpress: further members the designers set or call that only keep look-and-feel
' settings (see Bag) or do nothing the program relies on.
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Partial Public Class Bar
        ''' <summary>
        ''' Typed Object and starting as a Bag, unlike DevExpress, where these members have their
        ''' own Boolean, enum or numeric types; any value is accepted, and as plain auto-properties,
        ''' assigning one changes nothing else on the object.
        ''' </summary>
        Public Property CanDockStyle As Object = New Bag
        Public Property HideWhenMerging As Object = New Bag
    End Class
    Partial Public Class BarButtonItem
        Public Property Alignment As Object = New Bag
        Public Property CategoryGuid As Object = New Bag
        Public Property GroupIndex As Object = New Bag
        Public Property LargeWidth As Object = New Bag
        Public Property PaintStyle As Object = New Bag
        Public Property RibbonStyle As Object = New Bag
    End Class
    Partial Public Class BarCheckItem
        Public Event CheckedChanged As EventHandler(Of ItemClickEventArgs)
    End Class
    Partial Public Class BarEditItem
        Public Event EditValueChanged As EventHandler(Of EventArgs)
        Public Property PaintStyle As Object = New Bag
    End Class
    Partial Public Class BarLargeButtonItem
        Public Property CloseSubMenuOnClick As Object = New Bag
        Public Property MinSize As Object = New Bag
        Public Property PaintStyle As Object = New Bag
        Public Property ShowItemShortcut As Object = New Bag
        Public Property Size As Object = New Bag
    End Class
    Partial Public Class BarManager
        Public Property AllowCustomization As Object = New Bag
        Public Property AllowItemAnimatedHighlighting As Object = New Bag
        Public Property AllowMoveBarOnToolbar As Object = New Bag
        Public Property AllowQuickCustomization As Object = New Bag
        Public Property AllowShowToolbarsPopup As Object = New Bag
    End Class
    Partial Public Class BarStaticItem
        Public Property CategoryGuid As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraBars.Docking
    Partial Public Class DockPanel
        Public Property Image As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraBars.Ribbon
    Partial Public Class RibbonControl
        Public Property AllowKeyTips As Object = New Bag
        Public Property AllowMdiChildButtons As Object = New Bag
        Public Property AllowTrimPageText As Object = New Bag
        Public Property OptionsCustomizationForm As Object = New Bag
        Public Property ShowApplicationButton As Object = New Bag
        Public Property ShowDisplayOptionsMenuButton As Object = New Bag
        Public Property ShowExpandCollapseButton As Object = New Bag
        Public Property ShowToolbarCustomizeItem As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraEditors
    Partial Public Class LabelControl
        Public Property AutoSizeMode As Object = New Bag
        Public Property LineColor As Object = New Bag
        Public Property LineVisible As Object = New Bag
        Public Property ToolTip As Object = New Bag
    End Class
    Partial Public Class SimpleButton
        Public Property ImageLocation As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraEditors.Repository
    Partial Public Class RepositoryItemCheckEdit
        Public Property AllowFocused As Object = New Bag
        Public Property AutoWidth As Object = New Bag
        Public Property NullStyle As Object = New Bag
        Public Property ValueGrayed As Object = New Bag
    End Class
    Partial Public Class RepositoryItemCheckedComboBoxEdit
        Public Property DropDownRows As Object = New Bag
        Public Property PopupSizeable As Object = New Bag
        Public Property SelectAllItemCaption As Object = New Bag
        Public Property ShowButtons As Object = New Bag
        Public Property ShowPopupCloseButton As Object = New Bag
    End Class
    Partial Public Class RepositoryItemDateEdit
        Public Property AllowNullInput As Object = New Bag
        Public Property CellSize As Object = New Bag
        Public Property ShowWeekNumbers As Object = New Bag
        Public Property SuppressMouseEventOnOuterMouseClick As Object = New Bag
    End Class
    Partial Public Class RepositoryItemImageComboBox
        Public Property LargeImages As Object = New Bag
    End Class
    Partial Public Class RepositoryItemLookUpEdit
        Public Event Closed As EventHandler(Of DevExpress.XtraEditors.Controls.ClosedEventArgs)
        Public Property NullText As Object = New Bag
    End Class
    Partial Public Class RepositoryItemPictureEdit
        Public Property AllowFocused As Object = New Bag
        Public Property ShowMenu As Object = New Bag
        Public Property SizeMode As Object = New Bag
    End Class
    Partial Public Class RepositoryItemProgressBar
        Public Property ProgressViewStyle As Object = New Bag
        Public Property ShowTitle As Object = New Bag
    End Class
    Partial Public Class RepositoryItemRadioGroup
        Public Property Columns As Object = New Bag
    End Class
    Partial Public Class RepositoryItemTextEdit
        Public Property AllowFocused As Object = New Bag
        Public Property AllowMouseWheel As Object = New Bag
        Public Property AllowNullInput As Object = New Bag
    End Class
    Partial Public Class RepositoryItemToggleSwitch
        Public Property OffText As Object = New Bag
        Public Property OnText As Object = New Bag
    End Class
    Partial Public Class RepositoryItemTreeListLookUpEdit
        ''' <summary>
        ''' In DevExpress this gives the edit's embedded TreeList control; here it is an Object
        ''' starting as a Bag, so code that reads it gets no TreeList.
        ''' </summary>
        Public Property TreeList As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraNavBar
    Partial Public Class NavBarGroup
        Public Property DragDropFlags As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraPrinting
    Partial Public Class HtmlExportOptions
        ''' <summary>
        ''' A Boolean in DevExpress; here an Object starting as a Bag, so reading it before anything
        ''' is assigned gives no Boolean.
        ''' </summary>
        Public Property EmbedImagesInHTML As Object = New Bag
    End Class
End Namespace
Namespace DevExpress.XtraReports.UserDesigner
    Partial Public Class BarDockPanelsListItem
        Public Property ShowCustomizationItem As Object = New Bag
        Public Property ShowDockPanels As Object = New Bag
        Public Property ShowToolbars As Object = New Bag
    End Class
    Partial Public Class CommandBarCheckItem
        Public Property BindableChecked As Object = New Bag
    End Class
    Partial Public Class CommandColorBarItem
        Public Property CloseSubMenuOnClick As Object = New Bag
    End Class
    Partial Public Class ErrorListDockPanel
        Public Property XRDesignPanel As Object = New Bag
    End Class
    Partial Public Class FieldListDockPanel
        Public Property XRDesignPanel As Object = New Bag
    End Class
    Partial Public Class GroupAndSortDockPanel
        Public Property XRDesignPanel As Object = New Bag
    End Class
    Partial Public Class PropertyGridDockPanel
        Public Property XRDesignPanel As Object = New Bag
    End Class
    Partial Public Class RecentlyUsedItemsComboBox
        Public Property AppearanceDropDown As Object = New Bag
    End Class
    Partial Public Class ReportExplorerDockPanel
        Public Property XRDesignPanel As Object = New Bag
    End Class
End Namespace
