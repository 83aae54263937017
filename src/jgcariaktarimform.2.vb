' Holds the form's state in three DataTables, two strings and a Boolean flag that starts False.
' The constructor builds the designer controls, and Dispose releases the designer component
' container.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports RSTLOGO
Imports JALLEREN.XEditorLib

Partial Public Class jgcariaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim caridata As New Data.DataTable
    Dim muhhesapdata As New Data.DataTable
    Dim konrtoledilendata As New Data.DataTable
    Dim kaydetklasor As String = ""
    Dim xmladi As String = ""
    Dim yuklemeiptal As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only on an explicit Dispose call, because during
        ' finalization they may already be collected.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
