' Declares the designer-managed part of a DevExpress form: two popup menus with their bar button
' items, grid columns with two repository editors, a binding source, a typed FATURA field, and
' open, save and folder dialogs. Each is held in a Friend WithEvents field, so any handler
' declared with Handles attaches automatically. The one field outside that pattern is the private
' string stokxmlyolu, which only code inside this class can assign.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means assigning a new object to any of these fields detaches its Handles
    ''' subroutines from the old object and attaches them to the new one, so a replaced control
    ''' keeps its handlers.
    ''' </summary>
    Friend WithEvents kaydetpopmenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents menuexelkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menupdfkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menuhtmlkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menutexkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents menurtfkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents File1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents STOKBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FATURA As FATURA
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTIP As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are editor templates: the grid builds in-place editors from them, so a
    ''' setting changed on one applies to every column that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents colKODU As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colACK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGRUPKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKDV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSATKDV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIADKDV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBIRIMSET As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBIRIM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents HATA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents colVAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents stokmenusec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenutumsec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenulogodaolmayan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmanuseckaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenutumseckaldir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Stokmenulogodaolmyanlargoster As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenutumunugoster As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenuyazdir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenusil As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenustokhatalari As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents stokmenuyenile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents stokmenuxmlkaydet As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Unlike the fields above, this is neither WithEvents nor created by the designer, so it stays
    ''' Nothing until this class assigns it, and every read must handle that unset case.
    ''' </summary>
    Private stokxmlyolu As String
End Class
