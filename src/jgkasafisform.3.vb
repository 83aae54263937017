' Loads cash voucher rows into two DevExpress grids and manages the form's settings, exports and
' progress dialog. Column layouts and the splitter position are read from files under the startup
' folder's "liste" directory on Load and written back on close. Per-company settings come from an
' INI-style file into shared fields and the kasalist table. Choosing an XML file or reloading sets
' progresformu.yer to a step key and opens the progress form modally; the progresTex, progresMax
' and progresValue helpers write into that form's controls.
Imports System.IO
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Text
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports RSTransfer
Imports SOLRETOR.LOGOEslestirme
Imports System.Globalization
Partial Public Class jgkasafisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' gridayar(2) writes both grid layouts and the splitter position back to disk, so the next
    ''' Load can restore them.
    ''' </summary>
    Private Sub jgkasafisform_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)
    End Sub

    ''' <summary>
    ''' Both conditions must hold, so typing a plain F does not open the search.
    ''' </summary>
    Private Sub jgkasafisform_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub


    Private Sub jgkasafisform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The UI thread is switched to Turkish culture before any data is loaded; if that fails,
        ' the error is swallowed and loading continues under the current culture.
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-tr")
            Threading.Thread.CurrentThread.CurrentUICulture = New CultureInfo("tr-tr")
        Catch : End Try
        ' The search query is reset before the saved layouts are restored and the type list is
        ' filled.
        kasafisbulquery = ""
        gridayar(1)
        kasafisturuyukle()
    End Sub
    ''' <summary>
    ''' The list is rebuilt from scratch each call. The first item has value "" so a row with no
    ''' type shows blank. Every other item displays "(code) name" and stores the two-digit code as a
    ''' string, so the grid column must hold those same strings to match. The codes are not
    ''' contiguous: there is no 13 to 20, and no 78.
    ''' </summary>
    Sub kasafisturuyukle()
        RepositoryItemImageComboBox2.Items.Clear()
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem((""), ""))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(11) CH Tahsilat"), "11"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(12) CH Ödeme"), "12"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(21) Bankaya Yatırılan"), "21"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(22) Bankadan Çekilen"), "22"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(31) Satınalma Faturası"), "31"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(32) Parakende Satış İade Faturası"), "32"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(33) Toptan Satış İade Faturası"), "33"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(34) Alınan Hizmet Faturası"), "34"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(35) Satınalma İade Faturası"), "35"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(36) Parakende Satış Faturası"), "36"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(37) Toptan Satış Faturası"), "37"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(38) Verilen Hizmet Faturası"), "38"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(39) Müstahsil Makbuzu"), "39"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(41) Muhasebe Tahsil İşlemi"), "41"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(42) Muhasebe Tediye İşlemi"), "42"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(51) Personel Borçlanması"), "51"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(52) Personel Geri Ödemesi"), "52"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(61) Çek Tahsili"), "61"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(62) Senet Tahsili"), "62"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(63) Çek Ödemesi"), "63"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(64) Senet Ödemesi"), "64"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(71) Açılış (Borç)"), "71"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(72) Açılış (Alacak)"), "72"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(73) Virman (Borç)"), "73"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(74) Virman (Alacak)"), "74"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(75) Gider Pusulası"), "75"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(76) Verilen Serbest Meslek Makbuzu"), "76"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(77) Alınan Serbest Meslek Makbuzu"), "77"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(79) Kur Farkı (Borç)"), "79"))
        RepositoryItemImageComboBox2.Items.Add(New ImageComboBoxItem(("(80) Kur Farkı (Alacak)"), "80"))
    End Sub

    ''' <summary>
    ''' Only "11" and "12" are mapped; any other value returns "". For example, fistipibul("12")
    ''' gives "CH Ödeme", but fistipibul("31") gives "" even though the combo lists 31.
    ''' </summary>
    Function fistipibul(ByVal tipno)
        Dim tipad As String = ""
        If tipno = "11" Then tipad = "CH Tahsilat"
        If tipno = "12" Then tipad = "CH Ödeme"

        Return tipad
    End Function
    ''' <summary>
    ''' tip 1 restores and tip 2 saves; any other value does nothing. Each file is handled in its
    ''' own Try, so a missing or unreadable file for one grid does not stop the others. If the
    ''' "liste" folder is absent, the saves fail silently.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)
        Try
            If tip = 1 Then GridView1.RestoreLayoutFromXml(Application.StartupPath + "\liste\kasafisleri.xml", OptionsLayoutBase.FullLayout)
        Catch

        End Try
        Try
            If tip = 1 Then GridView2.RestoreLayoutFromXml(Application.StartupPath + "\liste\kasafissatirleri.xml", OptionsLayoutBase.FullLayout)
        Catch

        End Try
        Try
            If tip = 2 Then GridView1.SaveLayoutToXml(Application.StartupPath + "\liste\kasafisleri.xml", OptionsLayoutBase.FullLayout)
        Catch

        End Try
        Try
            If tip = 2 Then GridView2.SaveLayoutToXml(Application.StartupPath + "\liste\kasafissatirleri.xml", OptionsLayoutBase.FullLayout)
        Catch

        End Try
        Try
            If tip = 1 Then
                ' The splitter position is stored as plain text in a file named .xml. It is
                ' converted to Integer on assignment, so non-numeric content throws, is swallowed,
                ' and leaves the designer default in place.
                Dim CustomerString As String = System.IO.File.ReadAllText(Application.StartupPath + "\liste\KSfisspltpos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = CustomerString
            End If
        Catch
        End Try
        Try
            ' The Integer SplitterPosition is converted to its text form for writing, e.g. 350
            ' becomes "350".
            If tip = 2 Then System.IO.File.WriteAllText(Application.StartupPath + "\liste\KSfisspltpos.xml", SplitContainerControl1.SplitterPosition, System.Text.Encoding.Default)
        Catch
        End Try


    End Sub
    ''' <summary>
    ''' Clears the filters and the kasalist table of jkod/lkod pairs, then fills them from the file
    ''' Rstfirma + "KasafisSetting" in the startup folder. When that file is missing, the method
    ''' exits with the defaults: empty strings, fisisyeriflag "0" and an empty kasalist.
    ''' </summary>
    Sub ayaryukle()
        ' Columns and rows are cleared on every call, so repeated loads start from an empty
        ' two-column table.
        kasalist.Columns.Clear()
        kasalist.Columns.Add("jkod")
        kasalist.Columns.Add("lkod")
        kasalist.Rows.Clear()
        fisozkod = ""
        fisyetkod = ""
        fisisyeri = ""
        fisisyeriflag = "0"
        If Not File.Exists(Application.StartupPath + "\" + Rstfirma + "KasafisSetting") Then Exit Sub
        Try

            fisozkod = ReadINI("KasafisSetting", "Ozkod", Application.StartupPath + "\" + Rstfirma + "KasafisSetting")
            fisyetkod = ReadINI("KasafisSetting", "Yetkod", Application.StartupPath + "\" + Rstfirma + "KasafisSetting")
        Catch

        End Try
        Dim gecici As Integer
        Try
            ' Only the first comma-separated entry of Isyeri is kept, and it passes through an
            ' Integer. So "5,7" yields fisisyeri "5", while an empty or non-numeric first entry
            ' throws and leaves fisisyeri "".
            gecici = Split(ReadINI("KasafisSetting", "Isyeri", Application.StartupPath + "\" + Rstfirma + "KasafisSetting"), ",")(0)
            fisisyeri = gecici
        Catch
            fisisyeri = ""
        End Try
        Try
            ' If reading Isyrflag throws, the flag falls back to "0".
            fisisyeriflag = ReadINI("KasafisSetting", "Isyrflag", Application.StartupPath + "\" + Rstfirma + "KasafisSetting")
        Catch
            fisisyeriflag = "0"
        End Try
        Dim dr As DataRow
        Dim hspcount As Integer = 0
        Try
            ' hspcount is the number of jkodN/lkodN pairs, numbered from 1. With hspcount = 2,
            ' keys jkod1, lkod1, jkod2 and lkod2 become two rows. If hspcount cannot be converted,
            ' no rows are added; if a read fails mid-loop, the rows already added are kept.
            hspcount = ReadINI("KasafisKasa", "hspcount", Application.StartupPath + "\" + Rstfirma + "KasafisSetting")


            For i = 1 To hspcount

                dr = kasalist.NewRow
                dr("jkod") = ReadINI("KasafisKasa", "jkod" + i.ToString, Application.StartupPath + "\" + Rstfirma + "KasafisSetting")
                dr("lkod") = ReadINI("KasafisKasa", "lkod" + i.ToString, Application.StartupPath + "\" + Rstfirma + "KasafisSetting")
                kasalist.Rows.Add(dr)
            Next
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' The preview is refused when the list is empty, matching the export guard.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub
        End If
        GridView1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' The menu handlers map formats to listekaydet codes: 1 xlsx, 2 pdf, 3 text, 4 html, 5 rtf.
    ''' </summary>
    Private Sub menuexelkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuexelkaydet.ItemClick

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
    ''' <summary>
    ''' tip is untyped and compared to the strings "1" to "5", so the integer arguments from the
    ''' menus match by conversion. Any other value only clears the file name. Cancelling the dialog
    ''' exits without exporting. Each branch turns off print AutoWidth so columns export at their
    ''' own widths instead of being stretched to the page.
    ''' </summary>
    Sub listekaydet(ByVal tip)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error) : Exit Sub
        End If
        SaveFileDialog1.FileName = ""
        If tip = "1" Then
            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Exel Olarak Kaydet"
            Dim dr As Object = SaveFileDialog1.ShowDialog()
            If dr = DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)
        End If

        If tip = "2" Then
            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            Dim dr As Object = SaveFileDialog1.ShowDialog()
            If dr = DialogResult.Cancel Then Exit Sub

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToPdf(SaveFileDialog1.FileName)
        End If
        If tip = "3" Then
            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Text Olarak Kaydet"
            Dim dr As Object = SaveFileDialog1.ShowDialog()
            If dr = DialogResult.Cancel Then Exit Sub

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToText(SaveFileDialog1.FileName)
        End If
        If tip = "4" Then
            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Html Olarak Kaydet"
            Dim dr As Object = SaveFileDialog1.ShowDialog()
            If dr = DialogResult.Cancel Then Exit Sub

            GridView1.OptionsPrint.AutoWidth = False
            ' Images are embedded in the HTML, so the export is a single self-contained file.
            Dim exportOptions As New DevExpress.XtraPrinting.HtmlExportOptions()
            exportOptions.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, exportOptions)
        End If
        If tip = "5" Then
            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            Dim dr As Object = SaveFileDialog1.ShowDialog()
            If dr = DialogResult.Cancel Then Exit Sub

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToRtf(SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' The edited value is pushed into the focused cell while it is still being typed, so the row
    ''' holds the new value before the editor closes.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub

    ''' <summary>
    ''' The custom menu opens only when the right-click lands on a row. e.Point is in grid
    ''' coordinates, so it is converted to screen coordinates for ShowPopup.
    ''' </summary>
    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        If e.HitInfo.InRow = True Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub
    ''' <summary>
    ''' Shows 1-based row numbers: handle 0 shows "1" and handle 9 shows "10". Negative handles are
    ''' skipped. The needed width is the measured text plus 16 pixels. The resize is posted with
    ''' BeginInvoke so it happens after the current paint, and the width only ever grows, so long
    ''' lists never shrink the indicator back.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim view As GridView = TryCast(sender, GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()
            Dim size As System.Drawing.SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim requiredWidth As Integer = Convert.ToInt32(size.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() GridView1.IndicatorWidth = (If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth))))
        End If
    End Sub

    ''' <summary>
    ''' Same numbering and growing-width logic as GridView1, applied to the second grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim view As GridView = TryCast(sender, GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()
            Dim size As System.Drawing.SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim requiredWidth As Integer = Convert.ToInt32(size.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() GridView2.IndicatorWidth = (If(GridView2.IndicatorWidth < requiredWidth, requiredWidth, GridView2.IndicatorWidth))))
        End If
    End Sub

    ''' <summary>
    ''' Every cell of a row whose HATA column is non-empty is drawn red, marking rows with an error
    ''' text.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' The second grid uses the same HATA rule, so faulty lines stand out in both grids.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' A reload needs an XML file chosen earlier. It clears the cancel flag and runs the progress
    ''' form with step "kasafisyukle".
    ''' </summary>
    Private Sub yenilebuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If kasafisxmlyolu = "" Then
            XtraMessageBox.Show("Kasa Fişleri Xml Dosyası Okutulmadı.", "Dikkat", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "kasafisyukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' The dialog is disposed after closing, so the next access builds a fresh default instance. A
    ''' reload follows only if the dialog set kasafisparametretamam and an XML path exists.
    ''' </summary>
    Private Sub BarLargeButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        jgkasafisparametreform.ShowDialog()
        jgkasafisparametreform.Dispose()
        If kasafisparametretamam = False Then Exit Sub
        If kasafisxmlyolu = "" Then Exit Sub
        yuklemeiptal = False
        progresformu.yer = "kasafisyukle"
        progresAc()

    End Sub

    ''' <summary>
    ''' The start folder is read from kasafisreadpath.xml, which holds a plain path. If that file is
    ''' missing or unreadable, the dialog keeps its own default.
    ''' </summary>
    Private Sub xmlac_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
        Dim xmlformadres As String = ""
        Try
            xmlformadres = System.IO.File.ReadAllText(Application.StartupPath + "\liste\kasafisreadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = xmlformadres
        Catch

        End Try
        File1.Title = "Kasa Nakit Tahsilat Fişi"
        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        If File1.ShowDialog = DialogResult.OK Then
            kasafisxmlyolu = File1.FileName
        Else
            Exit Sub
        End If

        If kasafisxmlyolu = "" Then Exit Sub
        Try
            ' Only the folder of the chosen file is saved, so the next dialog opens in that
            ' folder.
            System.IO.File.WriteAllText(Application.StartupPath + "\liste\kasafisreadpath.xml", System.IO.Path.GetDirectoryName(kasafisxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try
        yuklemeiptal = False
        ' Opening a file uses step "kasafisokubasla", unlike the "kasafisyukle" step used by a
        ' reload.
        progresformu.yer = "kasafisokubasla"
        progresAc()

    End Sub

    ''' <summary>
    ''' If a progresformu is already open, nothing happens, so a second modal progress window is
    ''' never stacked. Otherwise the callback handler is attached before ShowDialog blocks, and the
    ''' form is disposed once it closes.
    ''' </summary>
    Sub progresAc()
        If Application.OpenForms().OfType(Of progresformu).Any Then

        Else
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            progresformu.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' These setters write straight into the progress form's controls. They take ByRef but never
    ''' assign, so the callers' variables stay unchanged.
    ''' </summary>
    Sub progresTex(ByRef tex As String)
        progresformu.Progrestex.Text = tex
    End Sub
    ''' <summary>
    ''' Sets the progress bar's Maximum, which bounds the positions later passed to progresValue.
    ''' </summary>
    Sub progresMax(ByRef Deger As Integer)
        progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub
    Sub progresValue(ByRef deger As Integer)
        progresformu.ProgressBarControl1.Position = deger
    End Sub
End Class
