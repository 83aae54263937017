Imports DevExpress.XtraEditors
Imports DevExpress
Imports SOLRETOR
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.Data
Imports DevExpress.Utils
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jgcarifisform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents colBORC As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colALACAK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBORC1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colALACAK1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents carimenulogoxmlkaydet As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' This is Nothing until a file has been chosen. Anything that builds a path from it before
    ''' then gets Nothing, not an empty path.
    ''' </summary>
    Private carifisxmlyolu As String ' carfılar xml dosyasının yolu
    Private carifisdata As New DataTable 'carfıslar xml dosyasındaki carifisleri içerecek olan datatable buraya aktarılacaktır
    Private carifissatirdata As New DataTable
    Private konrtoledilendata As New DataTable ' okunan fatura dosyalarından içinde bulunulan yıla ait hatalı olmayan kayıtlar bu data table'a çekilir.Transfer bu data table üzerinden hedeflere gönderilir.
    Private fisozkod As String ' işlem satırına debtrak head olarak aktarılacak Operatör adı
    Private fisyetkod As String ' işlem satırına debtrak head olarak aktarılacak yetki kod
    ''' <summary>
    ''' Held as a String with no initial value, so it is Nothing, not an empty string, until
    ''' assigned. Comparisons with = treat Nothing and "" as equal, but calling a method on it
    ''' throws.
    ''' </summary>
    Private fisisyeri As String
    ''' <summary>
    ''' This flag is a String, not a Boolean. Any test on it compares text, so the exact spelling
    ''' and case written when it is set must match the spelling used when it is read.
    ''' </summary>
    Private fisisyeriflag As String
    ''' <summary>
    ''' The same rule holds here: this is a text flag, so an unexpected value falls through every
    ''' equality test instead of failing loudly.
    ''' </summary>
    Private fisOtoflag As String
    Private bankalist As New DataTable
    ''' <summary>
    ''' This is also Nothing until set, so a save that runs before a folder is picked has no target
    ''' folder.
    ''' </summary>
    Private kaydetklasor As String
    ''' <summary>
    ''' This holds a file name, not a full path, and starts as Nothing like the other String fields
    ''' here.
    ''' </summary>
    Private xmladi As String
    ''' <summary>
    ''' A Boolean field with no initializer, so it starts as False when the form is created. It
    ''' keeps its last value for as long as the form lives, so it needs to be reset before each new
    ''' load.
    ''' </summary>
    Private yuklemeiptal As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
