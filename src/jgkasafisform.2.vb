Partial Class jgkasafisform
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim kasafisdata As New DataTable
    Dim kasafissatirdata As New DataTable
    Dim konrtoledilendata As New DataTable
    Dim kasalist As New DataTable
    Dim kaydetklasor As String = ""
    Dim xmladi As String = ""
    Dim ntfisnobul As Int64 = 0
    Dim yuklemeiptal As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not from the finalizer, and
        ' only if any were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(disposing)
    End Sub

End Class
