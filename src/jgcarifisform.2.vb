' Shows two grids, GridView1 and GridView2, in a split container, and their rows carry a two-digit
' type code and a HATA column. On load the form restores both grid layouts and the splitter
' position from files in the startup folder's liste directory and fills the type-code combo; on
' close it writes them back. Reading or reloading the data is handed to progresformu: its yer
' value is set, then progresAc shows it modally after adding progresgeidonusu_ProgressGeridonus as
' a handler. The XML path in carifisxmlyolu must be set before any run. The toolbar prints or
' exports GridView1, and ayaryukle reads settings and a code-pair table from an INI file whose
' name starts with Rstfirma.
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.IO

Partial Public Class jgcarifisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Passing 2 makes gridayar save both grid layouts and the splitter position, so the
    ''' arrangement the user leaves is the one restored by the next Load.
    ''' </summary>
    Private Sub jgcarifisform_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)

    End Sub

    Private Sub jgcarifisform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' A form's KeyDown only sees keys typed into child controls when its KeyPreview is set;
        ' Ctrl+F then goes to arabul.
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub

    Private Sub jgcarifisform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Setting tr-TR on the UI thread makes later number, date and case handling follow
            ' Turkish rules, such as a comma decimal separator; if it fails, the previous culture
            ' stays and loading continues.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch
        End Try

        ' carifisbulquery is not declared in this class, so it is emptied on every load before the
        ' layouts are restored and the combo is filled.
        carifisbulquery = ""
        gridayar(1)
        carifisturuyukle()

    End Sub

    ''' <summary>
    ''' Rebuilds the repository image combo so each two-digit code shows its name, with no image
    ''' (index -1). Clearing first keeps repeated calls from duplicating entries. The codes and
    ''' names must stay identical to those in fistipibul, including the trailing space on the code
    ''' 42 name.
    ''' </summary>
    Sub carifisturuyukle()

        RepositoryItemImageComboBox1.Items.Clear()

        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nakit Tahsilat", "01", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nakit Ödeme", "02", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Borç Dekontu", "03", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alacak Dekontu", "04", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Virman Fişi", "05", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kur Farkı Fişi", "06", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Özel Fiş", "12", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Açılış Fişi", "14", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Verilen Vade Farkı Faturası", "41", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alınan Vade Farkı Faturası ", "42", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Verilen Serbest Meslek Makbuzu", "45", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alınan Serbest Meslek Makbuzu", "46", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kredi Kartı Fişi", "70", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kredi Kartı İade Fişi", "71", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Firma Kredi Kartı Fişi", "72", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Firma Kredi Kartı İade Fişi", "73", -1))
        ' The empty entry gives a cell with an empty code a matching item.
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "", -1))

    End Sub

    ''' <summary>
    ''' Checks the code against each listed value in turn and returns the matching name, using the
    ''' same pairs as carifisturuyukle. Any code not listed, for example "07", returns the empty
    ''' string.
    ''' </summary>
    Function fistipibul(tipno)
        Dim tipad As String = ""

        If tipno = "01" Then
            tipad = "Nakit Tahsilat"
        End If

        If tipno = "02" Then
            tipad = "Nakit Ödeme"
        End If

        If tipno = "03" Then
            tipad = "Borç Dekontu"
        End If

        If tipno = "04" Then
            tipad = "Alacak Dekontu"
        End If

        If tipno = "05" Then
            tipad = "Virman Fişi"
        End If

        If tipno = "06" Then
            tipad = "Kur Farkı Fişi"
        End If

        If tipno = "12" Then
            tipad = "Özel Fiş"
        End If

        If tipno = "14" Then
            tipad = "Açılış Fişi"
        End If

        If tipno = "41" Then
            tipad = "Verilen Vade Farkı Faturası"
        End If

        If tipno = "42" Then
            tipad = "Alınan Vade Farkı Faturası "
        End If

        If tipno = "45" Then
            tipad = "Verilen Serbest Meslek Makbuzu"
        End If

        If tipno = "46" Then
            tipad = "Alınan Serbest Meslek Makbuzu"
        End If

        If tipno = "70" Then
            tipad = "Kredi Kartı Fişi"
        End If

        If tipno = "71" Then
            tipad = "Kredi Kartı İade Fişi"
        End If

        If tipno = "72" Then
            tipad = "Firma Kredi Kartı Fişi"
        End If

        If tipno = "73" Then
            tipad = "Firma Kredi Kartı İade Fişi"
        End If

        Return tipad

    End Function

    ''' <summary>
    ''' A tip of 1 restores and a tip of 2 saves; any other value does nothing. Each file step has
    ''' its own Try, so a missing or unreadable file skips only that step. On a first run with no
    ''' liste folder, for example, the grids keep their designer layouts, and the saves also fail
    ''' silently until that folder exists.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)

        Try
            If tip = 1 Then
                GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\carifisleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 1 Then
                GridView2.RestoreLayoutFromXml(Application.StartupPath & "\liste\carifissatirleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\carifisleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView2.SaveLayoutToXml(Application.StartupPath & "\liste\carifissatirleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try

            If tip = 1 Then

                Dim pos As String
                ' The file holds only the integer text written by the tip 2 branch and is read
                ' with the system default encoding. Non-numeric content makes CInt throw, and the
                ' splitter keeps its current position.
                pos = File.ReadAllText(Application.StartupPath & "\liste\CRfisspltpos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = CInt(pos)

            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                IO.File.WriteAllText(Application.StartupPath & "\liste\CRfisspltpos.xml", CStr(SplitContainerControl1.SplitterPosition), System.Text.Encoding.Default)
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Resets every setting to its default first: empty strings, flags of "0" and an empty
    ''' two-column table. It returns early if the settings file is missing, so callers always see
    ''' defined values. The file path joins the startup folder, Rstfirma and CarifisSetting with no
    ''' separator between the last two.
    ''' </summary>
    Sub ayaryukle()
        ' The columns are cleared and re-added, because adding a column name that already exists
        ' throws on a second call.
        bankalist.Columns.Clear()
        bankalist.Columns.Add("jkod")
        bankalist.Columns.Add("lkod")
        bankalist.Rows.Clear()

        fisozkod = ""
        fisyetkod = ""
        fisisyeri = ""
        fisisyeriflag = "0"
        fisOtoflag = "0"

        If Not File.Exists(Application.StartupPath & "\" & Rstfirma & "CarifisSetting") Then
            Exit Sub
        End If

        Try
            fisozkod = ReadINI("CarifisSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
            fisyetkod = ReadINI("CarifisSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
        Catch
        End Try

        Dim tx As Integer
        Try
            ' Only the text before the first comma is kept, and it must convert to Integer. For
            ' example, "3,X" gives tx = 3, so fisisyeri becomes its text form. An empty or
            ' non-numeric value throws and leaves fisisyeri empty.
            tx = Split(ReadINI("CarifisSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & "CarifisSetting"), ",")(0)
            fisisyeri = tx
        Catch
            fisisyeri = ""
        End Try

        Try
            fisisyeriflag = ReadINI("CarifisSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
        Catch
            fisisyeriflag = "0"
        End Try

        Try
            fisOtoflag = ReadINI("CarifisSetting", "Fisoto", Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
        Catch
            fisOtoflag = "0"
        End Try


        Dim bnr As DataRow
        Dim bnm As Integer = 0


        Try
            ' hspcount gives the number of pairs, and keys jkod1/lkod1 through jkodN/lkodN are
            ' read in order. A count of 0 adds nothing. A non-numeric count throws before the
            ' loop. Because one Catch covers the whole block, a failure partway through keeps the
            ' rows already added.
            bnm = ReadINI("CarifisBnk", "hspcount", Application.StartupPath & "\" & Rstfirma & "CarifisSetting")

            For i As Integer = 1 To bnm

                bnr = bankalist.NewRow
                bnr("jkod") = ReadINI("CarifisBnk", "jkod" & i, Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
                bnr("lkod") = ReadINI("CarifisBnk", "lkod" & i, Application.StartupPath & "\" & Rstfirma & "CarifisSetting")
                bankalist.Rows.Add(bnr)
            Next i

        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Print preview is offered only when GridView1 has rows.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        GridView1.ShowPrintPreview()

    End Sub

    ''' <summary>
    ''' The export menus pass codes to listekaydet: 1 for xlsx, 2 for pdf, 3 for txt, 4 for html and
    ''' 5 for rtf.
    ''' </summary>
    Private Sub menuexelkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuexelkaydet.ItemClick
        listekaydet(1)
    End Sub

    Private Sub menupdfkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menupdfkaydet.ItemClick
        listekaydet(2)
    End Sub

    Private Sub menuhtmlkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menuhtmlkaydet.ItemClick
      listekaydet(4)
    End Sub

    Private Sub menutexkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menutexkaydet.ItemClick
        listekaydet(3)
    End Sub

    Private Sub menurtfkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menurtfkaydet.ItemClick
        listekaydet(5)
    End Sub

    ''' <summary>
    ''' Only one branch runs for codes 1 to 5, and any other code writes nothing once the row check
    ''' passes. Cancelling or closing the dialog exits without exporting. AutoWidth is turned off so
    ''' the export keeps the grid's column widths instead of stretching columns to the page. The
    ''' setting stays off on GridView1 afterwards, so later print previews use it too.
    ''' </summary>
    Sub listekaydet(ByVal tip)

        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Clearing FileName keeps the dialog from offering the previous export's name.
        SaveFileDialog1.FileName = ""

        If tip = "1" Then
            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Exel Olarak Kaydet"

            Dim sec = SaveFileDialog1.ShowDialog

            If sec = DialogResult.Cancel Then
                Exit Sub
            End If

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)
        End If

        If tip = "2" Then
            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Pdf Olarak Kaydet"

            Dim sec = SaveFileDialog1.ShowDialog

            If sec = DialogResult.Cancel Then
                Exit Sub
            End If

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToPdf(SaveFileDialog1.FileName)
        End If


        If tip = "3" Then
            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Text Olarak Kaydet"

            Dim sec = SaveFileDialog1.ShowDialog

            If sec = DialogResult.Cancel Then
                Exit Sub
            End If

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToText(SaveFileDialog1.FileName)
        End If


        If tip = "4" Then

            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Html Olarak Kaydet"

            Dim sec = SaveFileDialog1.ShowDialog

            If sec = DialogResult.Cancel Then
                Exit Sub
            End If

            GridView1.OptionsPrint.AutoWidth = False
            ' Images are embedded in the HTML itself, so the exported file stands alone without
            ' side image files.
            Dim hts As New DevExpress.XtraPrinting.HtmlExportOptions
            hts.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, hts)
        End If

        If tip = "5" Then
            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Rtf Olarak Kaydet"

            Dim sec = SaveFileDialog1.ShowDialog

            If sec = DialogResult.Cancel Then
                Exit Sub
            End If

            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToRtf(SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Pushes each edit into the focused row as it is typed, so the data changes while the editor
    ''' is still open instead of only when it closes. It writes to FocusedColumn, not e.Column.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub

    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' Right-clicks outside a data row show no PopupMenu1.
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    ''' <summary>
    ''' Numbers rows from 1: row handle 0 shows "1" and handle 9 shows "10". Negative handles, used
    ''' for group and new-item rows, get no number. The needed width is the measured text plus 16
    ''' pixels. It only ever grows: reaching "10" widens the indicator, and scrolling back never
    ''' narrows it. BeginInvoke applies the width after the current paint instead of during it.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        e.Info.ImageIndex = -1 ' Disable images.
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()

            Dim Size__1 As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' Keep updating the indicator width.
            Dim requiredWidth As Integer = Convert.ToInt32(Size__1.Width) + 16
            BeginInvoke(New MethodInvoker(Sub()
                                              GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth)
                                          End Sub))

        End If


    End Sub


    ''' <summary>
    ''' Uses the same numbering and grow-only width as GridView1's handler, applied to GridView2.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        e.Info.ImageIndex = -1 ' Disable images.
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString()

            Dim Size__1 As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' Keep updating the indicator width.
            Dim requiredWidth As Integer = Convert.ToInt32(Size__1.Width) + 16
            BeginInvoke(New MethodInvoker(Sub()
                                              GridView2.IndicatorWidth = If(GridView2.IndicatorWidth < requiredWidth, requiredWidth, GridView2.IndicatorWidth)
                                          End Sub))

        End If


    End Sub

    ''' <summary>
    ''' Every cell in a row with a non-empty HATA value is drawn in red.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Applies the same red marking for a non-empty HATA value to GridView2.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Reruns the load through the progress form, using the path already picked in xmlac; with no
    ''' path it warns and stops. yuklemeiptal is set False before every run.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick

        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        yuklemeiptal = False
        progresformu.yer = "carifisyukle"
        progresAc()

    End Sub


    ''' <summary>
    ''' The dialog is disposed after closing, so the next access to the default instance creates a
    ''' new form. Loading continues only if the dialog left carifisparametretamam True and a path
    ''' exists; otherwise it stops without a message.
    ''' </summary>
    Private Sub BarLargeButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick

        jgcarifisparametreform.ShowDialog()
        jgcarifisparametreform.Dispose()

        If carifisparametretamam = False Then
            Exit Sub
        End If

        If carifisxmlyolu = "" Then
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "carifisyukle"
        progresAc()

    End Sub
    ''' <summary>
    ''' The picker opens in the folder last used, which is stored as plain text in
    ''' carifisreadpath.xml; if that file is missing, the dialog's default folder is used. After OK,
    ''' the chosen path goes into carifisxmlyolu and its folder is saved for next time. The progress
    ''' form then runs with yer "carifisokubasla", not the "carifisyukle" used by refresh and
    ''' parameters.
    ''' </summary>
    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick

        Dim rpath As String = ""

        Try
            rpath = File.ReadAllText(Application.StartupPath & "\liste\carifisreadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = rpath
        Catch
        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        Dim sec = File1.ShowDialog()

        If sec = Windows.Forms.DialogResult.OK Then

        Else
            Exit Sub
        End If

        carifisxmlyolu = File1.FileName
        If carifisxmlyolu = "" Then
            Exit Sub
        End If

        Try
            File.WriteAllText(Application.StartupPath & "\liste\carifisreadpath.xml", System.IO.Path.GetDirectoryName(carifisxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try

        yuklemeiptal = False
        progresformu.yer = "carifisokubasla"
        progresAc()

    End Sub

    ''' <summary>
    ''' progresformu opens only if no instance is already open, so a second trigger while it runs
    ''' does nothing. The handler is added before ShowDialog so the form's callbacks arrive during
    ''' the run. The default instance is disposed after the dialog closes, so the next call opens a
    ''' new one.
    ''' </summary>
    Sub progresAc()
        Dim openformlar = Application.OpenForms().OfType(Of progresformu)()
        If openformlar.Any Then
        Else
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            progresformu.Dispose()
        End If
    End Sub

End Class
