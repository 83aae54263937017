' Declares the controls of a DevExpress ribbon main form: ribbon bar commands and status-bar text
' items, a tabbed MDI manager, a dock manager with one dock panel, and a navigation bar split into
' six groups. The DesignerGenerated attribute marks this partial class as Windows Forms designer
' output, so these declarations follow the designer's layout. Each control is a Friend WithEvents
' field, which lets handlers in any part of the class bind to its events through Handles clauses.
Imports SOLRETOR
Imports SOLRETOR.Transfer
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization
Imports System.Xml.Serialization
Imports DevExpress.XtraReports.UI

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class anaform
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' BarButtonItem fields are clickable ribbon or menu commands, and their ItemClick events bind
    ''' through Handles. Because they are WithEvents, assigning a new object to a field moves those
    ''' handlers onto the new object.
    ''' </summary>
    Friend WithEvents rstcomtr As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' BarStaticItem fields display text through their Caption and raise no commands.
    ''' </summary>
    Friend WithEvents objecttex As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents vers As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The RibbonStatusBar holds item links along the bottom edge of the ribbon form.
    ''' </summary>
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem30 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarSubItem opens a dropdown of item links rather than owning the items, so the same button
    ''' can appear in more than one menu.
    ''' </summary>
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem21 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem31 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem32 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem33 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem34 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem35 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem36 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem12 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem13 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem14 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem37 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem38 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem39 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem40 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem41 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem42 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem43 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem44 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem45 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem46 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem47 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem48 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem49 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem50 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem51 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem52 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem53 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem54 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Once its MdiParent is set to this form, the XtraTabbedMdiManager shows each MDI child form
    ''' as a tab instead of a floating window.
    ''' </summary>
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    ''' <summary>
    ''' DockPanel3 is placed and docked by DockManager1.
    ''' </summary>
    Friend WithEvents DockPanel3 As DevExpress.XtraBars.Docking.DockPanel
    ''' <summary>
    ''' Controls put on the dock panel are children of this ControlContainer, not of the panel
    ''' itself.
    ''' </summary>
    Friend WithEvents DockPanel3_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents BackstageViewButtonItem1 As DevExpress.XtraBars.Ribbon.BackstageViewButtonItem
    ''' <summary>
    ''' The NavBarControl shows groups that each list item links, so a NavBarItem appears only in
    ''' the groups that link it.
    ''' </summary>
    Friend WithEvents NavBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents jguargrubu As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem2 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem3 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem4 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents BarButtonItem26 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents jalvirogrup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents jalvirofatura As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents jalvirocarifis As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents zalvidexgrup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents ralvilorfatura As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem5 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem6 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents isisgrup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItem7 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem8 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents NavBarItem9 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents kkbgrup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents NavBarItem10 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents talrarelgrup As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents talrarelfaturaaktarimi As DevExpress.XtraNavBar.NavBarItem

    ''' <summary>
    ''' Dim at class level makes this field Private. It has no bounds, so it is Nothing until an
    ''' array is assigned, and indexing it before then throws a NullReferenceException.
    ''' </summary>
    Dim frmindex() As String

End Class
