' Holds state for a DevExpress form (three DataTables created with each instance, two strings that
' start empty, and a flag that starts False), and builds and disposes of its designer components.
Imports SOLRETOR.Transfer
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraSplashScreen
Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Designer tarafından gerekli

    Private stokdata As New DataTable
    Private konrtoledilendata As New DataTable
    Private birimdata As New DataTable
    Private kaydetklasor As String = ""
    Private xmladi As String = ""

    Private yuklemeiptal As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only when Dispose is called explicitly, not from a
        ' finalizer, and only if any were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
