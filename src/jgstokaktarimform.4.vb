' Turns a stock item exchange XML file into a filtered, checked grid and exports that grid to
' files. Reading, reloading and searching all run through the modal progress form: progresAc opens
' it, and its progresgeridonus callback starts stokxmloku, stokyukle or logoxmlkaydet. stokxmloku
' flattens the XML into stokdata and birimdata and then calls stokyukle. stokyukle maps those rows
' into FATURA.STOK. Stokaramayukle filters FATURA.STOK with degiskenler.stokbulquery and binds a
' copy to the grid. The shared flag yuklemeiptal is checked between steps so the user can cancel,
' and every path ends in progresKapat.
Imports System.IO
Imports System.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.Xml
Imports DevExpress.XtraPrinting
Imports COMMON.COMMONFONKSIYONLAR
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Exports the current grid to a format chosen by tip: "1" xlsx, "2" pdf, "3" txt, "4" html
    ''' with embedded images, "5" rtf. Any other value does nothing, and cancelling the dialog
    ''' leaves without writing. AutoWidth is switched off before each export so columns keep their
    ''' on-screen widths instead of being squeezed to the page.
    ''' </summary>
    Public Sub listekaydet(ByVal tip As Object)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        SaveFileDialog1.FileName = ""
        Dim sonuc As Object
        If tip = "1" Then
            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Exel Olarak Kaydet"
            sonuc = SaveFileDialog1.ShowDialog()
            If sonuc = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)
        End If
        If tip = "2" Then
            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            sonuc = SaveFileDialog1.ShowDialog()
            If sonuc = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToPdf(SaveFileDialog1.FileName)
        End If
        If tip = "3" Then
            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Text Olarak Kaydet"
            sonuc = SaveFileDialog1.ShowDialog()
            If sonuc = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToText(SaveFileDialog1.FileName)
        End If
        If tip = "4" Then
            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Html Olarak Kaydet"
            sonuc = SaveFileDialog1.ShowDialog()
            If sonuc = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            Dim exportOptions As HtmlExportOptions = New HtmlExportOptions()
            exportOptions.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, exportOptions)
        End If
        If tip = "5" Then
            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            sonuc = SaveFileDialog1.ShowDialog()
            If sonuc = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToRtf(SaveFileDialog1.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Writes each edit straight into the focused row while the editor is still open. Checkbox or
    ''' cell changes therefore reach the bound table at once, without waiting for the cell to lose
    ''' focus.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub
    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' The context menu opens only for right-clicks on a data row, not on headers or empty
        ' space.
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub
    ''' <summary>
    ''' Shows 1-based row numbers in the indicator column and widens the column to fit them. For
    ''' example, handle 99 shows "100"; if the text measures 21 px, the column needs 37 px.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        e.Info.ImageIndex = -1
        If e.Info.IsRowIndicator Then
            If e.RowHandle > -1 Then
                e.Info.DisplayText = (CInt(e.RowHandle.ToString()) + 1).ToString
                Dim sizef As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
                Dim AlanBoyutu As Integer = Convert.ToInt32(sizef.Width) + 16
                ' The width change is posted with BeginInvoke so it happens after painting rather
                ' than in the middle of a draw pass. The width only ever grows, so it never jumps
                ' back while scrolling to shorter numbers.
                BeginInvoke(New MethodInvoker(Sub() GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < AlanBoyutu, AlanBoyutu, GridView1.IndicatorWidth)))
            End If
        End If
    End Sub
    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Rows whose HATA column holds any error text are painted in red.
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the already-parsed XML without reading the file again. It goes
    ''' through the progress form so cancelling and the progress bar work.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If stokxmlyolu = "" Then
            XtraMessageBox.Show("Stok Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "stokyukle"
        progresAc()
    End Sub
    Private Sub stokmenuyenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenuyenile.ItemClick
        If stokxmlyolu = "" Then
            XtraMessageBox.Show("Stok Xml Dosyası Okutulmadı." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "stokyukle"
        progresAc()
    End Sub
    ''' <summary>
    ''' Lets the user pick the stock XML file, starting in the folder remembered in
    ''' liste\stokreadpath.xml. If that file is missing or unreadable, the dialog simply opens at
    ''' its default location.
    ''' </summary>
    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
        Dim xmlyol As String = ""
        Try
            xmlyol = File.ReadAllText(Application.StartupPath & "\liste\stokreadpath.xml", Encoding.Default)
            File1.InitialDirectory = xmlyol
        Catch
        End Try
        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        If File1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            stokxmlyolu = File1.FileName
        Else
            Exit Sub
        End If
        Try
            ' Saves the chosen file's folder for next time; a failed write is ignored so reading
            ' still goes ahead.
            File.WriteAllText(Application.StartupPath & "\liste\stokreadpath.xml", Path.GetDirectoryName(stokxmlyolu), Encoding.Default)
        Catch
        End Try
        yuklemeiptal = False
        progresformu.yer = "stokokubasla"
        progresAc()
    End Sub
    ''' <summary>
    ''' Opens the progress form modally, unless one is already open, and hooks its callback. The
    ''' callback runs the step named in progresformu.yer. ShowDialog blocks until progresKapat
    ''' closes the form. The form is then disposed, so a later use of the default instance gets a
    ''' new form.
    ''' </summary>
    Public Sub progresAc()
        If Not Application.OpenForms.OfType(Of progresformu).Any() Then
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            progresformu.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' These helpers give the worker routines one place to update the progress form's label,
    ''' maximum and position.
    ''' </summary>
    Public Sub progresTex(ByRef tex As String)
        progresformu.Progrestex.Text = tex
    End Sub
    Public Sub progresMax(ByRef Deger As Integer)
        progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub
    Public Sub progresValue(ByRef deger As Integer)
        progresformu.ProgressBarControl1.Position = deger
    End Sub
    ''' <summary>
    ''' Clears yer, the label and the position before closing, so a reused form does not start with
    ''' stale state. Closing ends the ShowDialog call in progresAc.
    ''' </summary>
    Public Sub progresKapat()
        progresformu.yer = ""
        Dim tex As String = ""
        progresTex(tex)
        Dim de As Integer = 0
        progresValue(de)
        progresformu.Close()
    End Sub
    ''' <summary>
    ''' Routes the progress form's callback value to the matching step. "iptal" only raises
    ''' yuklemeiptal; the running loops notice it at their next check and close the form.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        If value = "stokokubasla" Then
            Call stokxmloku()
        End If
        If value = "stokyukle" Then
            Call stokyukle()
        End If
        If value = "xmlyap" Then
            Call logoxmlkaydet()
        End If
        If value = "iptal" Then
            yuklemeiptal = True
        End If
    End Sub
    ''' <summary>
    ''' Parses the XML in two passes, giving a progress scale of 2. For each MMBOItemExchange, every
    ''' attribute of each child element becomes a column named element name plus attribute name. For
    ''' example, &lt;Code value="A1"/&gt; fills column "Codevalue" with "A1". Columns are created
    ''' the first time any item has them.
    ''' </summary>
    Public Sub stokxmloku()
        stokdata.Columns.Clear()
        stokdata.Columns.Add("ID")
        stokdata.Columns.Add("XML")
        ' Group_Codevalue is created up front so items with no group code still map in stokyukle.
        ' Other columns that stokyukle reads, such as Internal_Referencevalue, must come from the
        ' file, or stokyukle takes its error branch.
        stokdata.Columns.Add("Group_Codevalue")
        birimdata.Columns.Clear()
        birimdata.Columns.Add("ID")
        stokdata.Rows.Clear()
        birimdata.Rows.Clear()
        GridControl1.DataSource = Nothing
        Dim row As DataRow
        Dim i As Integer = 0
        Dim bi As Integer = 0
        ' Clearing the search query means the freshly read file is shown unfiltered.
        degiskenler.stokbulquery = ""
        Dim tex As String = "Okunuyor..."
        progresTex(tex)
        Dim deger As Integer = 2
        progresMax(deger)
        Application.DoEvents()
        Try
            Dim xmldoc As New XmlDocument
            xmldoc.Load(stokxmlyolu)
            For Each xNode As XmlElement In xmldoc.SelectNodes("//MMBOItemExchange")
                i = i + 1
                row = stokdata.NewRow
                row("ID") = i
                row("XML") = "0"
                stokdata.Rows.Add(row)
                For y As Integer = 0 To xNode.ChildNodes.Count - 1
                    If xNode.ChildNodes.Item(y).NodeType = XmlNodeType.Element Then
                        For Each xAttribute As XmlAttribute In xNode.ChildNodes.Item(y).Attributes
                            If stokdata.Columns.Contains(xNode.ChildNodes.Item(y).Name & xAttribute.Name) = False Then
                                stokdata.Columns.Add(xNode.ChildNodes.Item(y).Name & xAttribute.Name)
                            End If
                            stokdata.Rows(stokdata.Rows.Count - 1)(xNode.ChildNodes.Item(y).Name & xAttribute.Name) = xAttribute.Value
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            deger = 1
            progresValue(deger)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' The second pass flattens unit assignments the same way into birimdata. For example,
            ' <UnitLineRef Code="ADET"/> gives column "UnitLineRefCode". stokyukle joins these to
            ' items through ItemRefvalue and LineNrvalue.
            For Each xNode As XmlElement In xmldoc.SelectNodes("//MMBOItemExchange//UOMList//MMBOItemUnitAssignment")
                bi = bi + 1
                row = birimdata.NewRow
                row("ID") = bi
                birimdata.Rows.Add(row)
                For y As Integer = 0 To xNode.ChildNodes.Count - 1
                    If xNode.ChildNodes.Item(y).NodeType = XmlNodeType.Element Then
                        For Each xAttribute As XmlAttribute In xNode.ChildNodes.Item(y).Attributes
                            If birimdata.Columns.Contains(xNode.ChildNodes.Item(y).Name & xAttribute.Name) = False Then
                                birimdata.Columns.Add(xNode.ChildNodes.Item(y).Name & xAttribute.Name)
                            End If
                            birimdata.Rows(birimdata.Rows.Count - 1)(xNode.ChildNodes.Item(y).Name & xAttribute.Name) = xAttribute.Value
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            deger = 2
            progresValue(deger)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            Try
                ' Loads the grid directly because this already runs inside the open progress form;
                ' opening another would be skipped by progresAc.
                stokyukle()
            Catch

            End Try
        Catch
            ' On any read or parse failure the path is forgotten, so refresh and search refuse to
            ' run until a file is chosen again.
            progresKapat()
            stokxmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every parsed item into FATURA.STOK, starting SEC and VAR at "0" and HATA empty. It
    ''' then applies the current search query. yuklemeiptal is checked on every row, so cancelling
    ''' stops mid-list and leaves FATURA.STOK partly filled.
    ''' </summary>
    Public Sub stokyukle()
        If stokxmlyolu = "" Then
            XtraMessageBox.Show("Stok Dosyası Seçiniz..." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim data As String = "Yükleniyor..."
        progresTex(data)
        Try
            FATURA.STOK.Clear()
            FATURA.STOK.Rows.Clear()
            Dim row As DataRow
            Dim i As Integer = 0
            With stokdata.Select("")
                progresMax(.Count - 1)
                For Each mikrow As DataRow In stokdata.Select("")
                    Application.DoEvents()
                    i = i + 1
                    progresValue(i)
                    If yuklemeiptal = True Then
                        progresKapat()
                        Exit Sub
                    End If
                    Application.DoEvents()
                    row = FATURA.STOK.NewRow
                    row("ID") = mikrow("ID").ToString
                    row("SEC") = "0"
                    row("VAR") = "0"
                    row("HATA") = ""
                    row("REF") = mikrow("Internal_Referencevalue").ToString
                    row("TIP") = mikrow("Card_Typevalue").ToString
                    row("KODU") = mikrow("Codevalue").ToString
                    row("ACK") = mikrow("Namevalue").ToString
                    row("GRUPKOD") = mikrow("Group_Codevalue").ToString
                    row("KDV") = mikrow("Vatvalue").ToString
                    row("SATKDV") = mikrow("SalesVatvalue").ToString
                    row("IADKDV") = mikrow("ReturnVatvalue").ToString
                    row("BIRIMSET") = ""
                    row("BIRIM") = ""
                    ' Takes the item's unit from its unit assignment with line number 1. Single
                    ' quotes in the reference are doubled so the filter expression stays valid.
                    ' With no match, BIRIMSET and BIRIM stay empty; with several matches, the last
                    ' one wins.
                    For Each y As DataRow In birimdata.Select("ItemRefvalue='" & mikrow("Internal_Referencevalue").ToString.Replace("'", "''") & "' AND LineNrvalue='1'")
                        row("BIRIMSET") = y("UnitLineRefUomsetref.Code").ToString
                        row("BIRIM") = y("UnitLineRefCode").ToString
                    Next
                    FATURA.STOK.Rows.Add(row)
                Next
            End With
            Try
                ' An empty query selects every row; a query built by the search form narrows the
                ' list.
                Stokaramayukle(degiskenler.stokbulquery)
            Catch
            End Try
        Catch
            stokxmlyolu = ""
            GridControl1.DataSource = Nothing
            progresKapat()
            XtraMessageBox.Show("Xml Yükleme Hatası." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Filters FATURA.STOK and binds a copy of the result. CopyToDataTable throws when nothing
    ''' matches, which lands in the "no record" branch. Because the grid shows a copy, edits made
    ''' there do not reach FATURA.STOK.
    ''' </summary>
    Public Sub Stokaramayukle(ByVal query As String)
        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()
        Try
            konrtoledilendata = FATURA.STOK.Select(query).CopyToDataTable()
            Try
                ' hatakontrol runs on the filtered copy before it is bound, so any error marks it
                ' writes are already in place for the red row styling. Its failures are ignored so
                ' the list still appears.
                hatakontrol()
            Catch
            End Try
            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            ' The progress form is closed before hataformuAc so the next window is not opened
            ' beneath the modal dialog.
            progresKapat()
            hataformuAc()
        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a card type code to its Turkish label. For example, "12" gives "Mamul". Codes not
    ''' listed, including 5–9 and 14, give an empty string.
    ''' </summary>
    Public Function malzemetipibul(ByVal tipno As String) As String
        Dim deger As String = ""
        If tipno = "1" Then
            deger = "Ticari mal"
        End If
        If tipno = "2" Then
            deger = "Karma Koli"
        End If
        If tipno = "3" Then
            deger = "Depozitolu mal"
        End If
        If tipno = "4" Then
            deger = "Varlık"
        End If
        If tipno = "10" Then
            deger = "Hammadde"
        End If
        If tipno = "11" Then
            deger = "Yarı Mamul"
        End If
        If tipno = "12" Then
            deger = "Mamul"
        End If
        If tipno = "13" Then
            deger = "Tüketim Malı"
        End If
        If tipno = "15" Then
            deger = "Asorti"
        End If
        If tipno = "16" Then
            deger = "Malzeme Takımı"
        End If
        If tipno = "30" Then
            deger = "Alınan Hizmet Kartı"
        End If
        Return deger
    End Function
    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Requires a file to have been parsed first. The query is reset, then the search form is shown
    ''' modally, and the list is rebuilt only if that form sets degiskenler.stokaramatamam. The
    ''' rebuild runs stokyukle, which applies the new degiskenler.stokbulquery.
    ''' </summary>
    Public Sub arabul()
        If stokdata.Rows.Count = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        degiskenler.stokbulquery = ""
        jgstokbulform.ShowDialog()
        If degiskenler.stokaramatamam = False Then
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "stokyukle"
        progresAc()
    End Sub
End Class
