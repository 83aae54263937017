' Holds the state of a DevExpress XtraForm partial class: two string fields, the component
' container, and WithEvents bar items, grid columns, an image combo box editor and a background
' worker, so their events can be bound with Handles clauses.
Imports DevExpress.XtraGrid.Columns
Imports SOLRETOR
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports System.Xml.Serialization
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports SOLRETOR.Transfer
Imports System.Data
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Değişkenler"
    ''' <summary>
    ''' Dim at class level makes this Private to the form, and it stays Nothing until code assigns
    ''' it.
    ''' </summary>
    Dim faturaxmlyolu As String
    Dim xmladi As String

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents hatamenusatir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents hatamenubirim As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents colISYERI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents hatamenuisyrambar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so form controls should only be updated from
    ''' ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents colHATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is an editor definition that grid columns can share through their
    ''' ColumnEdit property.
    ''' </summary>
    Friend WithEvents RepositoryItemImageComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn

End Class
