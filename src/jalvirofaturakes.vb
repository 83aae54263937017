' Holds a DevExpress form's per-instance data tables and string settings, and releases the form's
' designer components when it is disposed.
Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim faturafis As DataTable = New DataTable
    ''' <summary>
    ''' Each DataTable and string field starts as an empty table or an empty string, not Nothing.
    ''' </summary>
    Dim faturacari As DataTable = New DataTable
    Dim irsaliye As DataTable = New DataTable
    Dim faturasatir As DataTable = New DataTable
    Dim faturafisbilgi As DataTable = New DataTable
    Dim konrtoledilendata As DataTable = New DataTable
    Dim faturaurun As DataTable = New DataTable
    Private postvalue As String = ""
    Private Fatozkod As String = ""
    Private FatyetKod As String = ""
    Private Fatisyeri As String = ""
    Private Fatambar As String = ""
    Private Fatdokizno As String = ""
    Private isyeriflag As String = ""
    Private ambarflag As String = ""
    Private ticislmflag As String = ""
    Private odmplnflag As String = ""
    Private satelflag As String = ""
    Private fattakip As String = ""
    Private lgvarsec As String = ""
    ''' <summary>
    ''' The upper bound is 30, so the array holds 31 elements, indexes 0 through 30.
    ''' </summary>
    Dim faturaturliste(30) As String
    Private yuklemeiptal As Boolean = False

    ''' <summary>
    ''' InitializeComponent builds the form's controls, so it runs before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not during finalization, and
        ' only if the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's dispose runs in every case, after the components are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
