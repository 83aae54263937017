' Holds the form-wide state of a DevExpress form, meaning data tables and scalar fields shared by
' its other partial parts, and handles its construction and disposal.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports SOLRETOR.LOGOEslestirme
Imports DevExpress.XtraEditors
Imports System.ServiceProcess
Imports System.Data.OleDb
Imports System.Management

Partial Public Class jalvirocarihesapfisform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim carifisdata As New DataTable
    Dim carifissatirdata As New DataTable
    Dim konrtoledilendata As New DataTable
    Dim bankalist As New DataTable
    Dim kaydetklasor As String = ""
    Dim ntfisnobul As Long = 0
    Dim xmladi As String = ""
    Dim xmlkayittip As String = ""
    Dim kasakodu As String = ""
    Dim yuklemeiptal As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the designer-made controls before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components can be Nothing, and it is freed only on an explicit Dispose, not from
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form must always release its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
