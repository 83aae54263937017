Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    ''' <summary>
    ''' These tables are created once per form instance and live as long as the form.
    ''' </summary>
    Dim faturafis As New DataTable
    Dim faturacari As New DataTable
    Dim irsaliye As New DataTable
    Dim faturasatir As New DataTable
    Dim faturafisbilgi As New DataTable ''işlem sonrası işlenen bilgilerin alındığıı data 
    Dim konrtoledilendata As New DataTable  'data kontrol edilendata

    Dim faturaurun As New DataTable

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
    Dim SevknoTasiyiciflag As String = ""
    Dim satelflag As String = ""
    Dim fattakip As String = ""
    Dim lgvarsec As String = ""
    Dim birimsetkodu As String = "05"

    ''' <summary>
    ''' A VB array bound is the last index, so this holds 31 entries, indexes 0 through 30.
    ''' </summary>
    Dim faturaturliste(30) As String

    Dim xmlcarilist As New List(Of String) ''fatura cari kart oluşturup logoya atmak için 
    Dim xmlstoklist As New List(Of String)

    Dim efaturasonnumarasi As String = ""
    Dim earsivsonnumarasi As String = ""
    Dim eirssonnumarasi As String = ""

    Dim yuklemeiptal As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call. When disposing is False, other
        ' managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs in both cases, so this call stays outside the If.
        MyBase.Dispose(disposing)
    End Sub

End Class
