' Sets up a check/note entry grid. On load it switches the thread to Turkish culture, fills the
' entry-type combo, and builds the bank-account lookup from a query against the company-prefixed
' bank card and bank account tables, using bankahesapturubul for account-type labels. The query
' uses the shared cmd, con, rs and sorgufirmalı, and resets degiskenler.ceksenetbulquery first.
' gridayar saves the grid layout to an XML file when the form closes, and restores it from that
' file when called with 1. Grid events number the rows, show a context menu over rows and commit
' cell edits as they are typed.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Net.Mail
Imports System.Net.WebRequestMethods
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading


Partial Public Class voyageceksenetform
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub voyageceksenetform_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saves the layout on close, so the next gridayar(1) restores the user's column
        ' arrangement.
        gridayar(2)

    End Sub

    Private Sub voyageceksenetform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A failure to set the culture is swallowed so that loading still goes on.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")

        Catch
        End Try
        degiskenler.ceksenetbulquery = ""
        ceksenetturuyukle()
        bankayukle()
    End Sub

    ''' <summary>
    ''' Each item shows its text and stores SENET, CEK or HAVALE as the cell value. An image index
    ''' of -1 means no image.
    ''' </summary>
    Public Sub ceksenetturuyukle()
        RepositoryItemImageComboBox1.Items.Clear()
        RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("(02) Senet Girişi", "SENET", -1))
        RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("(01) Çek Girişi", "CEK", -1))
        RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Havale", "HAVALE", -1))
    End Sub

    Public Sub bankayukle()
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("bnkkod", "Banka Kodu", 150))
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("bnkadi", "Banka Adı", 150))
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("bnksube", "Banka Şubesi", 150))
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("hsptur", "Hesap Türü", 150))
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("hspkod", "Hesap Kodu", 150))
        RepositoryItemLookUpEdit1.Columns.Add(New LookUpColumnInfo("hspadi", "Hesap Adı", 150))

        ' The account code is both stored and shown, so the cell holds and displays hspkod.
        RepositoryItemLookUpEdit1.ValueMember = "hspkod"
        RepositoryItemLookUpEdit1.DisplayMember = "hspkod"


        ' Column names must match the FieldName of each LookUpColumnInfo above, or those lookup
        ' columns stay empty.
        Dim dsx As New DataTable

        dsx.Columns.Clear()
        dsx.Rows.Clear()
        dsx.Columns.Add("bnkkod")
        dsx.Columns.Add("bnkadi")
        dsx.Columns.Add("bnksube")
        dsx.Columns.Add("hsptur")
        dsx.Columns.Add("hspkod")
        dsx.Columns.Add("hspadi")
        cmd.Connection = con

        ' Only banks with ACTIVE='0' are read. Because of the LEFT OUTER JOIN, a bank with no
        ' accounts still yields one row whose HSP columns are DBNull.
        cmd.CommandText = "SELECT BNK.CODE AS BNKKOD,BNK.DEFINITION_ AS BNKDEF,BNK.BRANCH AS SUBE ,HSP.CARDTYPE AS HSPTUR,HSP.CODE AS HSPKOD,HSP.DEFINITION_ AS HSPDEF FROM " & sorgufirmalı & "_BNCARD BNK WITH(NOLOCK) LEFT OUTER JOIN " & sorgufirmalı & "_BANKACC HSP WITH(NOLOCK) ON (BNK.LOGICALREF = HSP.BANKREF) Where BNK.ACTIVE='0'  ORDER BY BNK.LOGICALREF ASC"
        ' The reader is closed in Finally so the shared connection can run the next command even
        ' if a row fails.
        rs = cmd.ExecuteReader
        Try

            While rs.Read
                Dim nr As DataRow = dsx.NewRow

                nr("bnkkod") = rs("BNKKOD")
                nr("bnkadi") = rs("BNKDEF")
                nr("bnksube") = rs("SUBE")
                nr("hsptur") = bankahesapturubul(rs("HSPTUR"))
                nr("hspkod") = rs("HSPKOD")
                nr("hspadi") = rs("HSPDEF")

                dsx.Rows.Add(nr)
            End While
        Finally
            rs.Close()
        End Try

        RepositoryItemLookUpEdit1.DataSource = dsx
    End Sub

    ''' <summary>
    ''' Maps account type codes "1" to "6" to labels; for example, "3" gives "Dövizli Ticari Hesap".
    ''' DBNull and any other code give an empty string.
    ''' </summary>
    Public Function bankahesapturubul(ByVal tur As Object) As Object
        Dim kism As String = ""
        If IsDBNull(tur) Then Return kism

        If tur = "1" Then
            kism = "Ticari Hesap"
        End If
        If tur = "2" Then
            kism = "Kredi Hesabı"
        End If
        If tur = "3" Then
            kism = "Dövizli Ticari Hesap"
        End If
        If tur = "4" Then
            kism = "Dövizli Kredi Hesabı"
        End If
        If tur = "5" Then
            kism = "Kredi Kartı Hesabı"
        End If
        If tur = "6" Then
            kism = "Dövizli Kredi Kartı Hesabı"
        End If
        Return kism
    End Function
    ''' <summary>
    ''' tip 1 restores and tip 2 saves, both using the same file under the startup folder's liste
    ''' directory. Other values do nothing. Errors such as a missing file or folder are ignored.
    ''' </summary>
    Public Sub gridayar(ByVal tip As Integer)
        Try
            If tip = 1 Then
                Me.GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\voyageceksenetleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                Me.GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\voyageceksenetleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
    End Sub


    Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        ' Writes the editor's value into the focused cell while typing, so the row data changes
        ' before the editor closes.
        Me.GridView1.SetFocusedRowCellValue(Me.GridView1.FocusedColumn, e.Value)
    End Sub

    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' The menu appears only over data rows, not over headers or empty space.
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim View As GridView = TryCast(sender, GridView)
        e.Info.ImageIndex = -1
        ' Negative handles belong to group or new-item rows, so only data rows are numbered.
        ' Handle 0 shows "1".
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString()) + 1)
            Dim _size As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' The text width plus 16 pixels of padding; for example, "100" measuring 21 pixels
            ' needs 37.
            Dim requiredWidth As Integer = Convert.ToInt32(_size.Width) + 16
            ' The width is changed after painting finishes and only grows, so it never shrinks
            ' back when fewer rows are shown.
            BeginInvoke(New MethodInvoker(Function()
                                              GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth)
                                              Return True
                                          End Function))
        End If
    End Sub


End Class
