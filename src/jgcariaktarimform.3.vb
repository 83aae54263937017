' Event handlers for a grid-based list form: on load they set the thread culture to Turkish,
' restore the grid layout from an XML file, and fill a combo editor with three type options. On
' close, the same file receives the current layout, so column changes carry over between sessions.
' Ctrl+F calls arabul, the print button opens a preview, and each export menu item passes its own
' numeric code to listekaydet.
Imports System
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports SQLite.NET
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Threading
Imports System.Globalization
Partial Public Class jgcariaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub jgcariaktarimform_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saving here is what lets the next Load's gridayar(1) bring back the user's column
        ' arrangement.
        gridayar(2)
    End Sub

    Private Sub jgcariaktarimform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Comparison binds tighter than And, so this reads as Control held and F pressed.
        If e.Control And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub

    Private Sub jgcariaktarimform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A culture failure is swallowed, so loading continues with the default culture.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-tr")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("tr-tr")
        Catch
        End Try


        gridayar(1)
        catituruyukle()
    End Sub

    Sub catituruyukle()
        RepositoryItemImageComboBox1.Items.Clear()
        ' The stored edit value is the string "1", "2" or "3", and -1 means no image; clearing
        ' first keeps repeated calls from duplicating items.
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alıcı", "1", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Satıcı", "2", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alıcı + Satıcı", "3", -1))
    End Sub
    ''' <summary>
    ''' tip 1 restores and tip 2 saves, using the same file; other values do nothing. Errors are
    ''' ignored, so a missing file leaves the default layout.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)
        Try
            If tip = 1 Then


                GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\carilistesi.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)

            End If
        Catch
        End Try

        Try
            If tip = 2 Then

                GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\carilistesi.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
    End Sub

    Private Sub BarLargeButtonItem9_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        ' RowCount counts only the rows the view shows, so a filter that hides every row also
        ' triggers this message.
        If GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        GridView1.ShowPrintPreview()
    End Sub

    Private Sub menuexelkaydet_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuexelkaydet.ItemClick
        listekaydet(1)
    End Sub

    Private Sub menupdfkaydet_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menupdfkaydet.ItemClick
        listekaydet(2)
    End Sub

    Private Sub menuhtmlkaydet_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuhtmlkaydet.ItemClick
        listekaydet(4)
    End Sub

    Private Sub menutexkaydet_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menutexkaydet.ItemClick
        listekaydet(3)
    End Sub

    Private Sub menurtfkaydet_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menurtfkaydet.ItemClick
        listekaydet(5)
    End Sub
End Class
