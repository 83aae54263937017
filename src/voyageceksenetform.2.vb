' Declares form-level DataTables, string fields and a counter, all starting empty or zero, builds
' the designer controls on construction, and frees designer components on disposal.
Imports System.Data.OleDb
Partial Public Class voyageceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim CEKSENET As New DataTable
    Dim CEKSENETSATIR As New DataTable
    Dim HAVALE As New DataTable
    Dim konrtoledilendata As New DataTable
    Dim bankalist As New DataTable

    Dim kaydetklasor As String = ""
    Dim xmladi As String = ""
    Dim ntfisnobul As Int64 = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit Dispose call, not during
        ' finalization, before the base form cleans up.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
