' Drives a DevExpress form with two grids: it restores and saves their layouts and a splitter
' position, fills two type combos, exports or previews GridView1, numbers row indicators and
' colours rows with a non-empty HATA value red. Loading work goes through progresformu. Each
' button resets yuklemeiptal, stores a key in progresformu.yer and calls progresAc, which hooks
' progresgeridonus and shows the dialog modally. progresgeidonusu_ProgressGeridonus then maps the
' string it receives to ceksenetxmloku, ceksenetyukle or ceksenetkaydet, or sets the cancel flag
' on "iptal". Layouts are restored in Load and saved in FormClosed, so both calls must stay
' paired.
Imports System.Globalization
Imports System.Threading
Imports DevExpress.XtraBars


Partial Public Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves both grid layouts and the splitter position when the form closes, which is the
    ''' counterpart of the gridayar(1) call made in Load.
    ''' </summary>
    Private Sub jgceksenetform_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)
    End Sub

    ''' <summary>
    ''' Ctrl+F starts arabul; the form sees this key while a child control has focus only when
    ''' KeyPreview is enabled.
    ''' </summary>
    Private Sub jgceksenetform_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub

    Private Sub jgceksenetform_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Setting the thread culture to tr-TR changes how dates and numbers are formatted and
        ' parsed on the UI thread from here on; if it fails, the previous culture stays and
        ' loading continues.
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-tr")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("tr-tr")
        Catch

        End Try

        ' ceksenetbulquery is reset to an empty string every time the form loads.
        ceksenetbulquery = ""
        gridayar(1)
        ceksenetturuyukle()
    End Sub

    ''' <summary>
    ''' Fills both combo repositories with the same fourteen items, whose values are the strings "1"
    ''' to "14" and whose image index is -1 (no image); clearing first keeps repeated calls from
    ''' adding duplicates.
    ''' </summary>
    Sub ceksenetturuyukle()
        RepositoryItemImageComboBox1.Items.Clear()

        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(01) Çek Girişi", "1", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(02) Senet Girişi", "2", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(03) Çek Çıkış (Cari Hesaba)", "3", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(04) Senet Çıkış (Cari Hesaba)", "4", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(05) Çek Çıkış (Banka Tahsil)", "5", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(06) Senet Çıkış (Banka Tahsil)", "6", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(07) Çek Çıkış (Banka Teminat)", "7", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(08) Senet Çıkış (Banka Teminat)", "8", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(09) İşlem Bordrosu (Müşteri Çeki)", "9", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(10) İşlem Bordrosu (Müşteri Senedi)", "10", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(11) İşlem Bordrosu (Kendi Çekimiz)", "11", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(12) İşlem Bordrosu (Borç Senedimiz)", "12", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(13) İşyerleri Arası İ.Bord. (Müşteri Çeki)", "13", -1))
        RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(14) İşyerleri Arası İ.Bord. (Müşteri Senedi)", "14", -1))

        RepositoryItemImageComboBox2.Items.Clear()

        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(01) Çek Girişi", "1", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(02) Senet Girişi", "2", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(03) Çek Çıkış (Cari Hesaba)", "3", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(04) Senet Çıkış (Cari Hesaba)", "4", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(05) Çek Çıkış (Banka Tahsil)", "5", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(06) Senet Çıkış (Banka Tahsil)", "6", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(07) Çek Çıkış (Banka Teminat)", "7", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(08) Senet Çıkış (Banka Teminat)", "8", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(09) İşlem Bordrosu (Müşteri Çeki)", "9", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(10) İşlem Bordrosu (Müşteri Senedi)", "10", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(11) İşlem Bordrosu (Kendi Çekimiz)", "11", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(12) İşlem Bordrosu (Borç Senedimiz)", "12", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(13) İşyerleri Arası İ.Bord. (Müşteri Çeki)", "13", -1))
        RepositoryItemImageComboBox2.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("(14) İşyerleri Arası İ.Bord. (Müşteri Senedi)", "14", -1))

    End Sub
    ''' <summary>
    ''' tip 1 restores GridView1, GridView2 and the splitter from files under StartupPath\liste, and
    ''' tip 2 writes them back; any other value does nothing. Each step has its own Try, so a
    ''' missing or unreadable file skips only that step and leaves the designer default in place.
    ''' </summary>
    Sub gridayar(ByVal tip As Integer)
        Try
            If (tip = 1) Then
                Me.GridView1.RestoreLayoutFromXml(Application.StartupPath & "\liste\ceksenetleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If


        Catch
        End Try

        Try
            If (tip = 1) Then
                Me.GridView2.RestoreLayoutFromXml(Application.StartupPath & "\liste\ceksenetlerisatirleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If


        Catch
        End Try

        Try
            If (tip = 2) Then
                Me.GridView1.SaveLayoutToXml(Application.StartupPath & "\liste\ceksenetleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If

        Catch
        End Try

        Try
            If (tip = 2) Then
                Me.GridView2.SaveLayoutToXml(Application.StartupPath & "\liste\ceksenetlerisatirleri.xml", DevExpress.Utils.OptionsLayoutBase.FullLayout)
            End If

        Catch
        End Try

        ' The splitter file holds only the position as plain text despite its .xml name; the
        ' string is converted to an integer on assignment, and non-numeric content throws, is
        ' swallowed, and leaves the current position unchanged.
        Try
            If (tip = 1) Then
                Dim ozetpos As String
                ozetpos = System.IO.File.ReadAllText(Application.StartupPath & "\liste\ceksenetlerispltpos.xml", System.Text.Encoding.Default)
                Me.SplitContainerControl1.SplitterPosition = ozetpos

            End If
        Catch
        End Try

        Try
            If (tip = 2) Then
                ' The integer SplitterPosition is written as its decimal text, which is the form
                ' the restore step reads back.
                System.IO.File.WriteAllText(Application.StartupPath & "\liste\ceksenetlerispltpos.xml", Me.SplitContainerControl1.SplitterPosition, System.Text.Encoding.Default)

            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds bankalist with the columns jkod and lkod and reloads the settings values from the
    ''' per-Rstfirma settings file in StartupPath; the defaults set below remain when the file is
    ''' absent or a read fails.
    ''' </summary>
    Sub ayaryukle()

        bankalist.Columns.Clear()
        bankalist.Columns.Add("jkod")
        bankalist.Columns.Add("lkod")
        bankalist.Rows.Clear()

        fisozkod = ""
        fisyetkod = ""
        fisisyeri = ""
        fisisyeriflag = "0"

        ' Without a settings file the method stops here, so bankalist stays empty, the three text
        ' settings stay "", and fisisyeriflag stays "0".
        If Not (IO.File.Exists(Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")) Then Exit Sub

        Try
            fisozkod = ReadINI("ceksenetSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")
            fisyetkod = ReadINI("ceksenetSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")
        Catch
        End Try

        Dim isyeri As Integer

        Try
            ' Only the part before the first comma is used and it must convert to an integer; for
            ' example "12,abc" gives fisisyeri "12", while a non-numeric value falls into the
            ' Catch and leaves "".
            isyeri = CInt(Split(ReadINI("ceksenetSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & "ceksenetSetting"), ",")(0))
            fisisyeri = CStr(isyeri)
        Catch
            fisisyeri = ""
        End Try

        Try
            fisisyeriflag = ReadINI("ceksenetSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")
        Catch
            fisisyeriflag = "0"
        End Try

        Dim drowbilgi As DataRow
        Dim hesapcount As Integer = 0
        Try
            ' hspcount gives the number of jkodN/lkodN pairs, numbered from 1. If the count can't
            ' be converted, no rows are added; if a read fails partway, the rows already added
            ' remain.
            hesapcount = CInt(ReadINI("ceksenetBnk", "hspcount", Application.StartupPath & "\" & Rstfirma & "ceksenetSetting"))
            For i As Integer = 1 To hesapcount
                drowbilgi = bankalist.NewRow
                drowbilgi("jkod") = ReadINI("ceksenetBnk", "jkod" & i, Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")
                drowbilgi("lkod") = ReadINI("ceksenetBnk", "lkod" & i, Application.StartupPath & "\" & Rstfirma & "ceksenetSetting")
                bankalist.Rows.Add(drowbilgi)
            Next
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Shows a print preview of GridView1 only when it has rows; otherwise it shows an error
    ''' message.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If Me.GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Me.GridView1.ShowPrintPreview()
        End If
    End Sub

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
    ''' tip selects the format: 1 xlsx, 2 pdf, 3 txt, 4 html, 5 rtf, matching the five menu handlers
    ''' above. It returns early when the grid is empty or the dialog is cancelled.
    ''' </summary>
    Sub listekaydet(ByVal tip As Object)
        If Me.GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Clearing FileName keeps the dialog from suggesting the name used in the previous export.
        SaveFileDialog1.FileName = ""
        Dim dres As Object

        If tip = "1" Then
            Me.SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            Me.SaveFileDialog1.FilterIndex = 0
            Me.SaveFileDialog1.Title = "Exel Olarak Kaydet"
            dres = SaveFileDialog1.ShowDialog()
            If dres = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' Turning AutoWidth off makes the export keep the grid's column widths instead of
            ' squeezing columns to fit the page width.
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)

        End If

        If tip = "2" Then
            Me.SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            Me.SaveFileDialog1.FilterIndex = 0
            Me.SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            dres = SaveFileDialog1.ShowDialog()
            If dres = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToPdf(SaveFileDialog1.FileName)

        End If

        If tip = "3" Then
            Me.SaveFileDialog1.Filter = "(*.txt)|*.txt"
            Me.SaveFileDialog1.FilterIndex = 0
            Me.SaveFileDialog1.Title = "Text Olarak Kaydet"
            dres = SaveFileDialog1.ShowDialog()
            If dres = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToText(SaveFileDialog1.FileName)

        End If

        If tip = "4" Then
            Me.SaveFileDialog1.Filter = "(*.html)|*.html"
            Me.SaveFileDialog1.FilterIndex = 0
            Me.SaveFileDialog1.Title = "Html Olarak Kaydet"
            dres = SaveFileDialog1.ShowDialog()
            If dres = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            Dim options As New DevExpress.XtraPrinting.HtmlExportOptions
            ' Embedding images makes the HTML export a single self-contained file.
            options.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, options)

        End If

        If tip = "5" Then
            Me.SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            Me.SaveFileDialog1.FilterIndex = 0
            Me.SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            dres = SaveFileDialog1.ShowDialog()
            If dres = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToRtf(SaveFileDialog1.FileName)

        End If


    End Sub

    Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        ' Writes each edited value straight into the focused row's focused column while the user
        ' is still typing, so the cell value follows every change instead of waiting for the
        ' editor to close.
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)

    End Sub

    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' PopupMenu1 opens only for clicks on a data row, at the click point converted to screen
        ' coordinates; other grid areas keep the grid's own menu.
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If

    End Sub

  
    ''' <summary>
    ''' Writes 1-based row numbers into the indicator column; for example, row handle 99 shows
    ''' "100". Negative handles, such as group rows, are skipped, and the image is hidden so only
    ''' the number shows.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1

        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString) + 1)
            Dim sf As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' The required width is the measured text width plus 16 pixels of padding, so a
            ' three-digit number widens the column more than a one-digit one.
            Dim requiredWidth As Integer = Convert.ToInt32(sf.Width) + 16

            ' The width change is posted with BeginInvoke instead of applied here, so the layout
            ' is not changed while the indicator is still being painted.
            Me.BeginInvoke(New MethodInvoker(Function() AnonymousMethod1(requiredWidth)))
        End If
    End Sub

    ''' <summary>
    ''' Only ever widens the indicator column and never shrinks it, so after scrolling past row 1000
    ''' it stays wide enough for four digits.
    ''' </summary>
    Private Function AnonymousMethod1(ByVal requiredWidth As Integer) As Boolean
        GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth)
        Return True

    End Function

    ''' <summary>
    ''' Same numbering and deferred widening as for GridView1, applied to GridView2 through
    ''' AnonymousMethod2.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1

        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString) + 1)
            Dim sf As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim requiredWidth As Integer = Convert.ToInt32(sf.Width) + 16

            Me.BeginInvoke(New MethodInvoker(Function() AnonymousMethod2(requiredWidth)))
        End If
    End Sub

    Private Function AnonymousMethod2(ByVal requiredWidth As Integer) As Boolean
        GridView2.IndicatorWidth = If(GridView2.IndicatorWidth < requiredWidth, requiredWidth, GridView2.IndicatorWidth)
        Return True

    End Function

    ''' <summary>
    ''' Paints every cell of a row red when that row's HATA column holds a non-empty value.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        If Me.GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Uses the same HATA rule for the GridView2 rows.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle

        If Me.GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Reloads from the XML path already chosen and refuses to start without one. Setting
    ''' yuklemeiptal to False clears any earlier cancel before the progress dialog runs.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If ceksenetxmlyolu = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Çek/Senet Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        yuklemeiptal = False
        ' The key "ceksenetyukle" is the value the callback maps to ceksenetyukle.
        progresformu.yer = "ceksenetyukle"

        progresAc()

    End Sub

    ''' <summary>
    ''' Opens the parameter dialog and continues only if ceksenetparametretamam is True and an XML
    ''' path is already set; it then starts the same load as the refresh button.
    ''' </summary>
    Private Sub BarLargeButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        jgceksenetparametreform.ShowDialog()
        ' Disposing after the modal dialog closes releases it, so the next ShowDialog works on a
        ' fresh form.
        jgceksenetparametreform.Dispose()
        If ceksenetparametretamam = False Then Exit Sub
        If ceksenetxmlyolu = "" Then
            Exit Sub
        End If

        yuklemeiptal = False
        progresformu.yer = "ceksenetyukle"

        progresAc()
    End Sub

    ''' <summary>
    ''' Lets the user pick an XML file, starting in the folder stored in ceksenetreadpath.xml when
    ''' that file can be read, then saves the chosen folder back for the next time.
    ''' </summary>
    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
        Dim readpath As String = ""
        Try
            readpath = System.IO.File.ReadAllText(Application.StartupPath & "\liste\ceksenetreadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = readpath

        Catch
        End Try

        File1.Title = "Çek/Senet Fişleri"
        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        If File1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ceksenetxmlyolu = File1.FileName
        Else
            Exit Sub
        End If

        If ceksenetxmlyolu = "" Then Exit Sub

        Try
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\ceksenetreadpath.xml", IO.Path.GetDirectoryName(ceksenetxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try
        yuklemeiptal = False
        ' "ceksenetokubasla" is the key the callback maps to ceksenetxmloku, so picking a file
        ' starts reading it at once.
        progresformu.yer = "ceksenetokubasla"
        progresAc()
    End Sub

    ''' <summary>
    ''' Does nothing if a progresformu is already open, which prevents a second modal progress
    ''' dialog. Otherwise it attaches the callback and blocks until the dialog closes.
    ''' </summary>
    Sub progresAc()

        If Not Application.OpenForms().OfType(Of progresformu).Any Then

            AddHandler progresformu.progresgeridonus, New progresformu.ProgressBarHandler(AddressOf progresgeidonusu_ProgressGeridonus)
            progresformu.ShowDialog()
            progresformu.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Sets the status text on the progress form; progresMax and progresValue below set the bar's
    ''' maximum and current position.
    ''' </summary>
    Sub progresTex(ByRef tex As String)

        progresformu.Progrestex.Text = tex

    End Sub

    Sub progresMax(ByRef Deger As Integer)

        progresformu.ProgressBarControl1.Properties.Maximum = Deger

    End Sub

    Sub progresValue(ByRef deger As Integer)

        progresformu.ProgressBarControl1.Position = deger

    End Sub

    ''' <summary>
    ''' Resets progresformu.yer, the status text and the bar position before closing, so the next
    ''' opening starts from an empty state.
    ''' </summary>
    Sub progresKapat()
        progresformu.yer = ""
        Dim bostex As String = ""
        Me.progresTex(bostex)
        Dim deger As Integer = 0
        Me.progresValue(deger)
        progresformu.Close()
    End Sub

    ''' <summary>
    ''' Maps the string from the progress form to the matching work method; "iptal" only sets
    ''' yuklemeiptal, and the buttons reset it to False before each run. Unknown values are ignored.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)

        If value = "ceksenetokubasla" Then
            ceksenetxmloku()
        End If

        If value = "ceksenetyukle" Then
            ceksenetyukle()
        End If

        If value = "xmlyap" Then
            ceksenetkaydet()
        End If

        If value = "iptal" Then
            yuklemeiptal = True
        End If

    End Sub
End Class
