' Stand-in for DevExpress: the enumerations the program names, with the values it uses.

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum
    Public Enum EditorShowMode
        [Default]
        [MouseDown]
        [MouseUp]
        [Click]
        [MouseDownFocused]
    End Enum
    Public Enum FormatType
        [None]
        [Numeric]
        [DateTime]
        [Custom]
    End Enum
    Public Enum HorzAlignment
        [Default]
        [Near]
        [Center]
        [Far]
    End Enum
    Public Enum VertAlignment
        [Default]
        [Top]
        [Center]
        [Bottom]
    End Enum
    Public Enum WordWrap
        [Default]
        [NoWrap]
        [Wrap]
    End Enum
End Namespace
Namespace DevExpress.XtraBars
    Public Enum BarButtonStyle
        [Default]
        [Check]
        [DropDown]
        [CheckDropDown]
    End Enum
    ''' <summary>
    ''' Members here take the plain values 0 to 7 and have no Flags attribute, unlike DevExpress,
    ''' where BarCanDockStyle is a flags enum whose All combines every dock side. Combining styles
    ''' with Or here gives another single member rather than a set of sides.
    ''' </summary>
    Public Enum BarCanDockStyle
        [None]
        [Floating]
        [Left]
        [Top]
        [Right]
        [Bottom]
        [Standalone]
        [All]
    End Enum
    Public Enum BarDockStyle
        [None]
        [Left]
        [Top]
        [Right]
        [Bottom]
        [Standalone]
    End Enum
    Public Enum BarItemLinkAlignment
        [Default]
        [Left]
        [Right]
    End Enum
    Public Enum BarItemPaintStyle
        [Standard]
        [Caption]
        [CaptionInMenu]
        [CaptionGlyph]
    End Enum
    Public Enum BarItemVisibility
        [Always]
        [Never]
        [OnlyInCustomizing]
        [OnlyInRuntime]
    End Enum
    Public Enum BarLinkUserDefines
        [None]
        [Caption]
        [Glyph]
        [PaintStyle]
        [Width]
        [KeyTip]
    End Enum
End Namespace
Namespace DevExpress.XtraBars.Docking
    Public Enum DockingStyle
        [Float]
        [Top]
        [Bottom]
        [Left]
        [Right]
        [Fill]
    End Enum
End Namespace
Namespace DevExpress.XtraBars.Ribbon
    Public Enum RibbonControlStyle
        [Default]
        [Office2007]
        [Office2010]
        [Office2013]
        [TabletOffice]
        [OfficeUniversal]
    End Enum
    ''' <summary>
    ''' Values run 0 to 4 with no Flags attribute, unlike DevExpress, where RibbonItemStyles is a
    ''' flags enum and All combines Large, SmallWithText and SmallWithoutText. Or-ing styles here
    ''' can give a different member: Large Or SmallWithText is 3, which is SmallWithoutText.
    ''' </summary>
    Public Enum RibbonItemStyles
        [Default]
        [Large]
        [SmallWithText]
        [SmallWithoutText]
        [All]
    End Enum
    Public Enum ShowPageHeadersMode
        [Default]
        [Show]
        [Hide]
        [ShowOnMultiplePages]
    End Enum
End Namespace
Namespace DevExpress.XtraEditors
    Public Enum ImageLocation
        [Default]
        [TopCenter]
        [TopLeft]
        [TopRight]
        [MiddleCenter]
        [MiddleLeft]
        [MiddleRight]
        [BottomCenter]
        [BottomLeft]
        [BottomRight]
    End Enum
    Public Enum LabelAutoSizeMode
        [Default]
        [None]
        [Horizontal]
        [Vertical]
    End Enum
    Public Enum SplitFixedPanel
        [None]
        [Panel1]
        [Panel2]
    End Enum
    Public Enum WaitAnimationOptions
        [Default]
        [Panel]
        [Indicator]
    End Enum
End Namespace
Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        [NoBorder]
        [Simple]
        [Flat]
        [HotFlat]
        [UltraFlat]
        [Style3D]
        [Office2003]
    End Enum
    Public Enum ButtonPredefines
        [Glyph]
        [Close]
        [Right]
        [Left]
        [Up]
        [Down]
        [Ellipsis]
        [Combo]
        [Delete]
        [OK]
        [Plus]
        [Minus]
        [Redo]
        [Undo]
        [Search]
        [Clear]
        [DropDown]
    End Enum
    Public Enum PictureSizeMode
        [Clip]
        [Stretch]
        [Zoom]
        [Squeeze]
        [StretchHorizontal]
        [StretchVertical]
    End Enum
    Public Enum PopupBorderStyles
        [Default]
        [NoBorder]
        [Simple]
        [Flat]
        [Style3D]
    End Enum
    Public Enum ProgressViewStyle
        [Broken]
        [Solid]
    End Enum
    Public Enum StyleIndeterminate
        [Unchecked]
        [Checked]
        [Inactive]
        [Grayed]
    End Enum
    Public Enum TextEditStyles
        [Standard]
        [DisableTextEditor]
        [HideTextEditor]
    End Enum
End Namespace
Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        [None]
        [DateTime]
        [DateTimeAdvancingCaret]
        [Numeric]
        [RegEx]
        [Regular]
        [Simple]
        [Custom]
    End Enum
End Namespace
Namespace DevExpress.XtraEditors.Repository
    Public Enum TimeEditStyle
        [SpinButtons]
        [TouchUI]
    End Enum
End Namespace
Namespace DevExpress.XtraNavBar
    Public Enum NavBarDragDrop
        [None]
        [AllowDrag]
        [AllowDrop]
        [Default]
    End Enum
    Public Enum NavBarGroupStyle
        [Default]
        [LargeIconsList]
        [LargeIconsText]
        [SmallIconsList]
        [SmallIconsText]
        [ControlContainer]
    End Enum
    Public Enum NavBarViewKind
        [Default]
        [ExplorerBar]
        [NavigationPane]
        [SideBar]
    End Enum
    Public Enum SkinExplorerBarViewScrollStyle
        [Default]
        [ScrollBar]
        [SmallButtons]
    End Enum
End Namespace
Namespace DevExpress.XtraReports.UserDesigner
    Public Enum ReportCommand
        [None]
        [UseTabbedMdi]
        [UseWindowMdi]
    End Enum
End Namespace
Namespace DevExpress.XtraTab
    Public Enum ClosePageButtonShowMode
        [Default]
        [InActiveTabPageHeader]
        [InAllTabPageHeaders]
        [InTabControlHeader]
        [InActiveTabPageAndTabControlHeader]
        [InActiveTabPageHeaderAndOnMouseHover]
        [InAllTabPagesAndTabControlHeader]
    End Enum
End Namespace
