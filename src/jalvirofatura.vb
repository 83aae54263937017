' Declares the fields of a DevExpress form class whose designer-managed members include bar
' buttons, grid columns, in-place grid editors, a binding source and a JALLEREN.JALVIRO instance,
' plus two private string fields. Every control field is WithEvents, so event handlers with
' Handles clauses can attach to whatever object each field holds.
Imports System.Data.SQLite
Imports SOLRETOR
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors
Imports SOLRETOR.Transfer
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts as Nothing, like every reference field, until code assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents lets
    ''' Handles clauses bind to their events.
    ''' </summary>
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents colISYERI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents hatamenuisyrambar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colHATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents JALVIROBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new instance moves any Handles handlers to the
    ''' new object. JALVIROBindingSource.DataSource still points at the old instance until it is
    ''' reassigned too.
    ''' </summary>
    Friend WithEvents JALVIRO As JALLEREN.JALVIRO
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items hold in-place editor settings that grid columns can share.
    ''' </summary>
    Friend WithEvents RepositoryItemImageComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem

    ''' <summary>
    ''' Dim at class level declares a Private field, so only this class can use it, and it starts as
    ''' Nothing.
    ''' </summary>
    Dim faturaxmlyolu As String


    ''' <summary>
    ''' Also private and Nothing until assigned.
    ''' </summary>
    Dim xmladi As String

End Class
