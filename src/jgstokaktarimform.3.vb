' Runs a stock list grid form that uses the Turkish culture, brings back the user's saved grid
' layout and fills the material type editor on load, and saves the layout again on close. The
' layout round-trips through one XML file under the application's startup folder, shared by
' gridayar's restore and save paths. Toolbar items open a print preview or pass a numeric format
' code to listekaydet for export.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub jgstokaktarimform_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)
    End Sub
    Private Sub jgstokaktarimform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.F Then 'Ctrl+F
            arabul()
        End If
    End Sub
    Private Sub jgstokaktarimform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If creating or assigning the culture throws, the thread keeps its previous culture
            ' and loading goes on.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch
        End Try
        Me.gridayar(1)
        Me.malzemeturuyukle()
    End Sub
    ''' <summary>
    ''' Clearing first means a repeat call rebuilds the list instead of adding duplicates.
    ''' </summary>
    Sub malzemeturuyukle()
        Me.RepositoryItemImageComboBox1.Items.Clear()
        ' Each item pairs a caption with a string code, so grid cells must hold these exact
        ' strings (for example "10" shows as Hammadde). The codes are not contiguous: 1-4, 10-13,
        ' 15, 20, 21 and 30. An image index of -1 shows no image.
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Ticari Mal", "1", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Karma Koli", "2", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Depozitolu Mal", "3", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Sabit Kıymet", "4", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Hammadde", "10", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Yarı Mamul", "11", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Mamul", "12", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Tüketim Malı", "13", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Asorti", "15", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Malzeme Sınıfı(Genel)", "20", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Malzeme Sınıfı(Tablolu)", "21", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New ImageComboBoxItem("Alınan Hizmet Kartı", "30", -1))
    End Sub
    ''' <summary>
    ''' A tip of 1 restores the layout and 2 saves it; any other value does nothing. Each step has
    ''' its own Try, and a missing file or folder is silently ignored, so the grid keeps its
    ''' designed layout.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)
        Try
            If tip = 1 Then
                Me.GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\stoklistesi.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                Me.GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\stoklistesi.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
    End Sub
    Private Sub BarLargeButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        ' RowCount counts only visible rows, so a filter that hides every row also shows this
        ' message.
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.GridView1.ShowPrintPreview()
    End Sub
    Private Sub menuexelkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuexelkaydet.ItemClick
        ' Each export item passes its own code: Excel 1, PDF 2, text 3, HTML 4, RTF 5.
        listekaydet(1)
    End Sub
    Private Sub menupdfkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menupdfkaydet.ItemClick
        listekaydet(2)
    End Sub
    Private Sub menuhtmlkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuhtmlkaydet.ItemClick
        listekaydet(4)
    End Sub
    Private Sub menutexkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menutexkaydet.ItemClick
        listekaydet(3)
    End Sub
    Private Sub menurtfkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menurtfkaydet.ItemClick
        listekaydet(5)
    End Sub
End Class
