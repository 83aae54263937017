' Holds form-level state for a DevExpress XtraForm, where each DataTable starts empty and each
' string flag starts as an empty string; the constructor builds the designer controls, and Dispose
' releases the designer component container before the base form.
Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Tasarımcısı tarafından gerektirilir

    Dim faturafis As DataTable = New DataTable
    Dim faturacari As DataTable = New DataTable
    Dim irsaliye As DataTable = New DataTable
    Dim faturasatir As DataTable = New DataTable
    Dim faturafisbilgi As DataTable = New DataTable
    Dim konrtoledilendata As DataTable = New DataTable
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
    Dim yuklemeiptal As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before anything else
    ''' on the form uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Formun çözümlemesiz geçersiz kılması, bileşen listesini temizler. 
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not from a finalizer, and only when
        ' the designer created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in both cases, after the components are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
