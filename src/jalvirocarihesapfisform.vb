' Declares part of a DevExpress XtraForm that is merged with the other partial pieces of the
' class: a grid column, menu and toolbar button items, a binding source beside a JALVIRO instance,
' and private string fields; nothing here assigns or runs them.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports SOLRETOR
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jalvirocarihesapfisform
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other code in the class attach handlers to these members with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents colALACAK1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents carimenulogoxmlkaydet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents JALVIROBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents JALVIRO As JALLEREN.JALVIRO
    Friend WithEvents kasanakitbuton As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents menukasanakitxml As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' These strings hold Nothing until other code in the class assigns them.
    ''' </summary>
    Dim carifisxmlyolu As String
    Dim fisozkod As String
    Dim fisyetkod As String
    Dim fisisyeri As String

    Dim fisisyeriflag As String

    Dim fisnoOtoflag As String

End Class
