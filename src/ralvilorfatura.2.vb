Imports SOLRETOR.Transfer
Imports SOLRETOR.LOGOEslestirme
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim faturafis As New DataTable
    Dim faturacari As New DataTable
    Dim irsaliye As New DataTable
    Dim faturasatir As New DataTable
    Dim faturafisbilgi As New DataTable
    Dim konrtoledilendata As New DataTable
    Dim postvalue As String = ""
    Dim Fatozkod As String = ""
    Dim FatyetKod As String = ""
    Dim Fatisyeri As String = ""
    Dim Fatambar As String = ""
    Dim Fatdokizno As String = ""
    Dim isyeriflag As String = ""
    Dim ambarflag As String = ""
    Dim ticislmflag As String = ""
    Dim odmplnflag As String = ""
    Dim satelflag As String = ""
    Dim fattakip As String = ""


    Dim lgvarsec As String = ""
    ''' <summary>
    ''' In Visual Basic the 30 is the upper bound, so this array holds 31 entries, indexes 0 through
    ''' 30.
    ''' </summary>
    Dim faturaturliste(30) As String
    Dim yuklemeiptal As Boolean = False ' faturanın yakla sayfadan itibaren tüm yüklemesini iptal etmek için buraya bir false tanımlanmıştır.

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components is Nothing when the designer created none. Disposing is False on finalizer
        ' calls, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run in both cases so the form releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
