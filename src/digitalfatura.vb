' One part of a partial form class deriving from DevExpress XtraForm: it declares the grid
' columns, bar items, repository editors and binding source the form uses, plus two private
' strings, under the Windows Form Designer attribute.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class attach to these controls' events, and assigning
    ''' a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents colISYERI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents hatamenuisyrambar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colHATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents JALVIROBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The field has the same name as its type. Inside this class the bare name JALVIRO resolves to
    ''' the field, so a reference to the type from here needs a qualified name.
    ''' </summary>
    Friend WithEvents JALVIRO As JALVIRO
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Grid columns share repository items by reference through ColumnEdit, so changing one affects
    ''' every column using it.
    ''' </summary>
    Friend WithEvents RepositoryItemImageComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarLargeButtonItem3 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarButtonItem28 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDIZNO As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Unlike the Friend WithEvents fields, these two strings are visible only inside the class and
    ''' stay Nothing until assigned.
    ''' </summary>
    Private faturaxmlyolu As String
    Private xmladi As String

End Class
