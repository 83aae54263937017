Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Windows.Forms.ColumnHeader
Imports System.Drawing.Design
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.Utils
Imports System
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting.Preview
Imports System.Data.OleDb
Imports System.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BarLargeButtonItem2 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents colISYERI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents hatamenuisyrambar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem8 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents colHATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Grids bound through this BindingSource see the data only after its DataSource and DataMember
    ''' are set. Setting them again rebinds every bound view.
    ''' </summary>
    Friend WithEvents RALVILORBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Inside this class, an unqualified RALVILOR means this field, not the type. The type reference
    ''' therefore needs the Global.JALLEREN prefix, and any new code that names the type must keep
    ''' that prefix.
    ''' </summary>
    Friend WithEvents RALVILOR As Global.JALLEREN.RALVILOR
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemImageComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn

    Dim faturaxmlyolu As String

    Dim xmladi As String

End Class
