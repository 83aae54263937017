' Declares designer-generated state for a DevExpress XtraForm: six grid column fields that take
' part in event handling, and six private string fields that hold per-form values.
Imports DevExpress.XtraBars
Imports SOLRETOR.Utilities.StringUtils
Imports SOLRETOR.LOGOAKTARIMDB
Imports SOLRETOR.UtilitiesV2.XtraFormUtils
Imports SOLRETOR.UtilitiesV2.UIUtils
Imports SOLRETOR.UtilitiesV2.CryptoUtils
Imports SOLRETOR.UtilitiesV2
Imports DevExpress.XtraEditors.Repository
Imports SOLRETOR.UtilitiesV2.MsgBox
Imports SOLRETOR.LOGOAKTARIMDBResx
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports SOLRETOR.UtilitiesV2.UserMsgBox
Imports SOLRETOR.UtilitiesV2.UserMsgBoxResx
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class jgkasafisform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets the class bind handlers to these columns with Handles clauses; each
    ''' field stays Nothing until assigned, so a handler only fires after a column is set.
    ''' </summary>
    Friend WithEvents colJKASAKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKASAKOD As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJKASAKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKASAKOD1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFISNO1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTUTAR As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' An unassigned String field is Nothing rather than an empty string, so reads must allow for
    ''' Nothing.
    ''' </summary>
    Private kasafisxmlyolu As String

    ''' <summary>
    ''' Being Private, these strings are reachable only from members of this class.
    ''' </summary>
    Private fisozkod As String
    Private fisyetkod As String
    Private fisisyeri As String
    Private fisisyeriflag As String
    Private fisOtoflag As String

End Class
