' Declares the form's shared data tables, folder and name strings and a cancel flag, creates its
' designer controls on construction, and frees the designer components on disposal.
Imports System.IO.Directory
Imports System.Data.SqlClient

Partial Public Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim FIBOChqPrnRoll As DataTable = New DataTable
    Dim Transactions As DataTable = New DataTable
    Dim ChqPrnInfo As DataTable = New DataTable
    Dim TransList As DataTable = New DataTable
    Dim konrtoledilendata As DataTable = New DataTable
    Dim bankalist As DataTable = New DataTable
    Dim kaydetklasor As String = ""
    Dim xmladi As String = ""
    Dim yuklemeiptal As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only during explicit disposal and only when the container exists;
        ' base disposal always runs afterwards.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
