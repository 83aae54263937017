' Declares the controls and state of a DevExpress XtraForm: a component container, bar and menu
' items, a tree list, a grid with its view and fifteen columns, shared repository editors, an
' image collection, and open, save and folder dialogs, plus a few plain string fields. The
' controls are declared WithEvents so that methods with Handles clauses can bind to their events.
' No declaration here creates or wires anything, so each field stays Nothing until something
' assigns it.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Grid
Imports SOLRETOR.sqlveri
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports JALLEREN.fonksiyonlar
Imports DevExpress.XtraBars
Imports SOLRETOR.supermarket
Imports SOLRETOR.LOGOEslestirme

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class voyageceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Bar items and sub-items are declared WithEvents so that ItemClick handlers can be attached
    ''' by Handles clauses.
    ''' </summary>
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem22 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents logofisislemenu As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem24 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem17 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents grupekle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenucarihatalari As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents carimenulogoxmlkaydet As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Repository items hold editor settings that grid columns or bar edit items can point to, so a
    ''' single instance can be shared by several columns.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemTextEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTreeListLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTreeListLookUpEdit
    Friend WithEvents TreeList1 As DevExpress.XtraTreeList.TreeList
    Friend WithEvents ımageCollection1 As DevExpress.Utils.ImageCollection
    ''' <summary>
    ''' The dialogs are declared WithEvents, so their events can be handled as well as calling
    ''' ShowDialog.
    ''' </summary>
    Friend WithEvents File1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' GridView1 is the view type that GridColumn1 through GridColumn15 belong to.
    ''' </summary>
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem5 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit

    ''' <summary>
    ''' As a Private String with no initializer it starts as Nothing, not an empty string, so code
    ''' that reads it before assignment must allow for Nothing.
    ''' </summary>
    Private ceksenetxmlyolu As String

    ''' <summary>
    ''' One Dim declares three separate String fields; at class level Dim means Private, and each
    ''' starts as Nothing.
    ''' </summary>
    Dim fisozkod, fisyetkod, fisisyeri As String
    ''' <summary>
    ''' It is typed as String rather than Boolean, so any flag value it carries is compared as text.
    ''' </summary>
    Dim fisisyeriflag As String

End Class
