' Declares the components of a designer-built DevExpress XtraForm: popup menus with bar buttons,
' open, save and folder dialogs, in-place editor items, a BindingSource beside a JALLEREN.FATURA
' instance, a set of grid columns and one private path string. The fields only hold references and
' stay Nothing until they are assigned. Declaring them WithEvents lets handlers attach to their
' events through Handles clauses.
Imports System.Data.SQLite
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Environment

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jgcariaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A PopupMenu comes first, then five BarButtonItems. Each item raises ItemClick, which a
    ''' Handles clause can catch because the field is WithEvents.
    ''' </summary>
    Friend WithEvents kaydetpopmenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents menuexelkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menupdfkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuhtmlkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menutexkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menurtfkaydet As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Three standard dialogs are declared: this open-file dialog, plus a folder browser and a
    ''' save-file dialog further down. Each returns a DialogResult from ShowDialog and exposes the
    ''' chosen path through FileName or SelectedPath.
    ''' </summary>
    Friend WithEvents File1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Repository items are editor templates that grid cells share, not standalone controls. One
    ''' image combo and one check editor are declared.
    ''' </summary>
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' These BarButtonItems raise ItemClick the same way whether they are placed in a PopupMenu or
    ''' on a bar.
    ''' </summary>
    Friend WithEvents carimenusec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenutumsec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenulogodaolmayan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimanuseckaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenutumseckaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Stokmenulogodaolmyanlargoster As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenutumunugoster As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenuyazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenusil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenucarihatalari As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents carimenuyenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents carimenuxmlkaydet As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BindingSource sits between a data object and the controls bound to it and tracks the
    ''' current position. The FATURA field is declared alongside it.
    ''' </summary>
    Friend WithEvents FATURABindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FATURA As JALLEREN.FATURA
    ''' <summary>
    ''' Twenty-three GridColumn fields follow. Each column reads its cell values by FieldName from
    ''' the grid's data source.
    ''' </summary>
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTIP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKODU As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUNVAN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOZELKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colADRES1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colADRES2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEHIR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colILCE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEMT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colULKE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTEL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colILGILI As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTICISLMGRP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTCNO As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMUHHESAP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPROFILID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVAR As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic. This string is Nothing until something assigns
    ''' it, so code that reads it must handle that case.
    ''' </summary>
    Dim carixmlyolu As String

End Class
