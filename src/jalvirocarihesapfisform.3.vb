' Shows voucher records in two grids: GridView1 lists the vouchers and GridView2 lists their
' lines, with a split container between them. The grid layouts and the splitter position are saved
' to files under StartupPath\liste when the form closes and restored on the next Load. ayaryukle
' reads per-company settings and a list of code pairs from an INI-style file into shared fields.
' Voucher type codes are shown as names through both carifisturuyukle and fistipibul. Loading
' starts only from the two toolbar buttons, which set progresformu.yer and call progresAc; the
' list can also be printed or exported.
Imports System.Globalization
Imports System.Threading
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

Partial Public Class jalvirocarihesapfisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the current layouts and splitter position with gridayar(2), so the next Load can
    ''' restore them with gridayar(1).
    ''' </summary>
    Private Sub jalvirocarihesapfisform_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gridayar(2)
    End Sub

    ''' <summary>
    ''' The condition uses non-short-circuit And, so both parts are always evaluated; only Ctrl+F
    ''' calls arabul.
    ''' </summary>
    Private Sub jalvirocarihesapfisform_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.F Then
            arabul()
        End If
    End Sub

    ''' <summary>
    ''' Switches the UI thread to the tr-TR culture, which affects how numbers and dates are parsed
    ''' and shown from here on; if that fails, the culture is left unchanged. The layouts are
    ''' restored before the type combo is filled.
    ''' </summary>
    Private Sub jalvirocarihesapfisform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("tr-tr")
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("tr-tr")
        Catch

        End Try

        ' Cleared on every Load, so a query left over from an earlier opening of the form is not
        ' reused.
        jalvirocarifisbulquery = ""

        gridayar(1)

        carifisturuyukle()
    End Sub

    ''' <summary>
    ''' Fills the grid's image combo editor with code/name pairs, where the stored value is the code
    ''' string and -1 means no image. Clear runs first, so calling this again does not add
    ''' duplicates. The pairs must match fistipibul, which maps the same codes outside the editor.
    ''' </summary>
    Sub carifisturuyukle()
        Me.RepositoryItemImageComboBox1.Items.Clear()
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nakit Tahsilat", "01", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Nakit Ödeme", "02", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Borç Dekontu", "03", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alacak Dekontu", "04", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Virman Fişi", "05", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kur Farkı Fişi", "06", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Özel Fiş", "12", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Açılış Fişi", "14", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Verilen Vade Farkı Faturası", "41", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alınan Vade Farkı Faturası ", "42", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Verilen Serbest Meslek Makbuzu", "45", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Alınan Serbest Meslek Makbuzu", "46", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kredi Kartı Fişi", "70", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Kredi Kartı İade Fişi", "71", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Firma Kredi Kartı Fişi", "72", -1))
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Firma Kredi Kartı İade Fişi", "73", -1))

        ' An empty code gets an empty entry, so rows without a type still find an item in the
        ' list.
        Me.RepositoryItemImageComboBox1.Items.Add(New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "", -1))
    End Sub

    ''' <summary>
    ''' Maps a type code to its name with a separate If for each code, with no Else; a code that
    ''' matches nothing, such as "07", returns "". Because tipno is Object and the comparison is
    ''' late-bound, Nothing is compared as an empty string and also returns "". Example: "41"
    ''' returns "Verilen Vade Farkı Faturası". The name for "42" keeps the same trailing space as
    ''' the combo item.
    ''' </summary>
    Function fistipibul(tipno As Object)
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
    ''' tip 1 restores and tip 2 saves; any other value does nothing. Each file has its own Try, so
    ''' a missing or unreadable file for one grid does not stop the other grid or the splitter from
    ''' being handled. All errors are swallowed silently, and the view keeps its current layout.
    ''' </summary>
    Sub gridayar(tip As Integer)
        Try
            If tip = 1 Then
                GridView1.RestoreLayoutFromXml(System.Windows.Forms.Application.StartupPath & "\liste\jalvirocarifisleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 1 Then
                GridView2.RestoreLayoutFromXml(System.Windows.Forms.Application.StartupPath & "\liste\jalvirocarifissatirleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 2 Then
                GridView1.SaveLayoutToXml(System.Windows.Forms.Application.StartupPath & "\liste\jalvirocarifisleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                GridView2.SaveLayoutToXml(System.Windows.Forms.Application.StartupPath & "\liste\jalvirocarifissatirleri.xml", OptionsLayoutBase.FullLayout)
            End If
        Catch
        End Try

        Try
            If tip = 1 Then
                ' The file holds the position as plain text, despite its .xml name. The string is
                ' converted implicitly to the Integer property, so non-numeric content throws and
                ' the splitter keeps its designer position.
                Dim poss As String = System.IO.File.ReadAllText(System.Windows.Forms.Application.StartupPath & "\liste\jalviroCRfisspltpos.xml", System.Text.Encoding.Default)
                SplitContainerControl1.SplitterPosition = poss
            End If
        Catch
        End Try
        Try
            If tip = 2 Then
                ' The integer position is written as text, which is the format the restore branch
                ' above reads back.
                System.IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\liste\jalviroCRfisspltpos.xml", SplitContainerControl1.SplitterPosition, System.Text.Encoding.Default)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Resets bankalist and the settings fields to their defaults first, so the defaults remain
    ''' when the settings file is missing. kasakodu is not reset here and keeps its previous value
    ''' in that case.
    ''' </summary>
    Sub ayaryukle()
        bankalist.Columns.Clear()
        bankalist.Columns.Add("xkod")
        bankalist.Columns.Add("lkod")
        bankalist.Rows.Clear()
        fisozkod = ""
        fisyetkod = ""
        fisisyeri = ""
        fisisyeriflag = "0"
        fisnoOtoflag = "0"

        ' The file name is joined to Rstfirma with no separator. For example, Rstfirma "001" reads
        ' "...\001jalviroCarifisSetting".
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting") = False Then
            Exit Sub
        End If

        ' The three reads share one Try. If one of them throws, the ones after it are skipped and
        ' keep the defaults set above.
        Try
            fisozkod = ReadINI("CarifisSetting", "Ozkod", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
            fisyetkod = ReadINI("CarifisSetting", "Yetkod", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
            kasakodu = ReadINI("CarifisSetting", "KasaKod", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
        Catch
        End Try
        ' Only the text before the first comma is used, and it goes through an Integer. Example:
        ' "03,Merkez" gives 3 and then "3", so leading zeros are dropped. Empty or non-numeric
        ' text throws, and fisisyeri falls back to "".
        Dim tmpisyeri As Integer
        Try
            tmpisyeri = Split(ReadINI("CarifisSetting", "Isyeri", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting"), ",")(0)
            fisisyeri = tmpisyeri
        Catch
            fisisyeri = ""
        End Try
        Try
            fisisyeriflag = ReadINI("CarifisSetting", "Isyrflag", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
        Catch
            fisisyeriflag = "0"
        End Try
        Try
            fisnoOtoflag = ReadINI("CarifisSetting", "Fisoto", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
        Catch
            fisnoOtoflag = "0"
        End Try


        Dim bnk As DataRow

        ' hspcount gives the number of xkodN/lkodN pairs, counting from 1. A count of 0 adds no
        ' rows. A non-numeric count throws before the loop. A read that fails inside the loop ends
        ' it, and the rows added so far are kept.
        Dim hspcount As Integer = 0
        Try
            hspcount = ReadINI("CarifisBnk", "hspcount", System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
            For i = 1 To hspcount
                bnk = bankalist.NewRow
                bnk.Item("xkod") = ReadINI("CarifisBnk", "xkod" & i, System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
                bnk.Item("lkod") = ReadINI("CarifisBnk", "lkod" & i, System.Windows.Forms.Application.StartupPath & "\" & Rstfirma & "jalviroCarifisSetting")
                bankalist.Rows.Add(bnk)
            Next
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Print preview opens only when the list has at least one row.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            GridView1.ShowPrintPreview()
        End If
    End Sub

    ''' <summary>
    ''' Each export menu passes a format number to listekaydet: 1 xlsx, 2 pdf, 3 txt, 4 html, 5 rtf.
    ''' </summary>
    Private Sub menuexelkaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles menuexelkaydet.ItemClick
        listekaydet(1)
    End Sub

    Private Sub menupdfkaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles menupdfkaydet.ItemClick
        listekaydet(2)
    End Sub
    Private Sub menuhtmlkaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles menuhtmlkaydet.ItemClick
        listekaydet(4)
    End Sub
    Private Sub menutexkaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles menutexkaydet.ItemClick
        listekaydet(3)
    End Sub
    Private Sub menurtfkaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles menurtfkaydet.ItemClick
        listekaydet(5)
    End Sub

    ''' <summary>
    ''' tip is untyped and compared with string literals through late binding, so the Integer 1
    ''' matches "1". A number with no branch does nothing after the row check. In every format,
    ''' Cancel in the dialog leaves without exporting. AutoWidth is turned off before each export so
    ''' that columns keep their on-screen widths instead of being squeezed to the page width.
    ''' </summary>
    Sub listekaydet(tip)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            SaveFileDialog1.FileName = ""
            Dim sonuc

            If tip = "1" Then
                SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Exel Olarak Kaydet"
                sonuc = SaveFileDialog1.ShowDialog()
                If sonuc = DialogResult.Cancel Then
                    Exit Sub
                End If
                GridView1.OptionsPrint.AutoWidth = False

                GridView1.ExportToXlsx(SaveFileDialog1.FileName)
            End If

            If tip = "2" Then
                SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Pdf Olarak Kaydet"
                sonuc = SaveFileDialog1.ShowDialog()
                If sonuc = DialogResult.Cancel Then
                    Exit Sub
                End If
                GridView1.OptionsPrint.AutoWidth = False
                GridView1.ExportToPdf(SaveFileDialog1.FileName)
            End If

            If tip = "3" Then
                SaveFileDialog1.Filter = "(*.txt)|*.txt"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Text Olarak Kaydet"
                sonuc = SaveFileDialog1.ShowDialog()
                If sonuc = DialogResult.Cancel Then
                    Exit Sub
                End If
                GridView1.OptionsPrint.AutoWidth = False
                GridView1.ExportToText(SaveFileDialog1.FileName)
            End If

            If tip = "4" Then
                SaveFileDialog1.Filter = "(*.html)|*.html"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Html Olarak Kaydet"
                sonuc = SaveFileDialog1.ShowDialog()
                If sonuc = DialogResult.Cancel Then
                    Exit Sub
                End If
                GridView1.OptionsPrint.AutoWidth = False
                Dim opt As HtmlExportOptions = New HtmlExportOptions
                ' Images are written into the HTML file itself, so the exported page does not need
                ' separate image files.
                opt.EmbedImagesInHTML = True
                GridView1.ExportToHtml(SaveFileDialog1.FileName, opt)
            End If

            If tip = "5" Then
                SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Rtf Olarak Kaydet"
                sonuc = SaveFileDialog1.ShowDialog()
                If sonuc = DialogResult.Cancel Then
                    Exit Sub
                End If
                GridView1.OptionsPrint.AutoWidth = False
                GridView1.ExportToRtf(SaveFileDialog1.FileName)
            End If


        End If
    End Sub

    ''' <summary>
    ''' Writes the value to the focused row while it is being edited, rather than when the editor
    ''' closes, so other code that reads the row sees the new value at once. This assumes the edited
    ''' column is the focused column.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub

    ''' <summary>
    ''' The custom menu opens only for clicks on a data row. e.Point is in grid coordinates, so it
    ''' is converted to screen coordinates first.
    ''' </summary>
    Private Sub GridView1_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    ''' <summary>
    ''' Row indicators show 1-based row numbers; for example, handle 9 shows "10". Negative handles,
    ''' such as group rows, are left as they are. The width needed is the measured text plus 16
    ''' pixels. The indicator only grows and never shrinks. The change is queued with BeginInvoke so
    ''' the view is not resized in the middle of its own paint.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim tmpview As GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString()) + 1)
            Dim size As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim requiredWidth As Int32 = Convert.ToInt32(size.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() Me.GridView1.IndicatorWidth = If(Me.GridView1.IndicatorWidth < requiredWidth, requiredWidth, Me.GridView1.IndicatorWidth)))
        End If
    End Sub
    ''' <summary>
    ''' Same row numbering and indicator width logic as GridView1, applied to the lines grid.
    ''' </summary>
    Private Sub GridView2_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles GridView2.CustomDrawRowIndicator
        Dim tmpview As GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = CStr(CInt(e.RowHandle.ToString()) + 1)
            Dim size As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            Dim requiredWidth As Int32 = Convert.ToInt32(size.Width) + 16
            BeginInvoke(New MethodInvoker(Sub() Me.GridView2.IndicatorWidth = If(Me.GridView2.IndicatorWidth < requiredWidth, requiredWidth, Me.GridView2.IndicatorWidth)))
        End If
    End Sub

    ''' <summary>
    ''' Any row with a non-empty HATA value is drawn in red in every cell. The check is a late-bound
    ''' comparison with "".
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Same error highlighting as GridView1, using the lines grid's own HATA column.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Reloading needs the XML path that was set earlier. yuklemeiptal is cleared before the start,
    ''' so a cancel from an earlier load does not stop this one at once.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles yenilebuton.ItemClick
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            yuklemeiptal = False
            progresformu.yer = "jalvirocarifisyukle"
            progresAc()
        End If
    End Sub

    Private Sub BarLargeButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        ' The settings form is modal and is disposed before its result is read. The import starts
        ' only when jalvirocarifisparametretamam is True and an XML path is set.
        jalvirocarifisparametreform.ShowDialog()
        jalvirocarifisparametreform.Dispose()

        If jalvirocarifisparametretamam = False Then
            Exit Sub
        End If

        If carifisxmlyolu = "" Then
            Exit Sub
        End If

        ' Starts the same load sequence as yenilebuton, only after the settings dialog has
        ' confirmed its parameters.
        yuklemeiptal = False
        progresformu.yer = "jalvirocarifisyukle"
        progresAc()
    End Sub


End Class
