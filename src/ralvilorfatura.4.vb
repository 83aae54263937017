' Turns a sales-invoice XML file into invoice-header and invoice-line tables and shows them in two
' grids for checking. faturaxmloku rebuilds faturafis (one row per INVOICE) and faturasatir (one
' row per TRANSACTION, plus synthesized TYPE "2" discount rows), linking each line to its invoice
' through FATREF. It then calls faturayukle, which maps faturafis into RALVILOR.BASLIK, and
' Faturaaramayukle, which filters BASLIK with the stored query into a copy bound to GridControl1.
' Selecting a header row runs faturasatiryukle, which fills RALVILOR.SATIR from the faturasatir
' rows whose FATREF equals the header's REF. faturaxmlyolu must be set before loading, and
' yuklemeiptal stops a load in progress.
Imports System
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports JALLEREN.DB
Imports DevExpress.XtraGrid.Editors
Imports System.Data.Odbc
Imports System.Xml
Imports System.Data.SQLite


Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Parses the file at faturaxmlyolu from scratch. Because columns are cleared and re-added, the
    ''' set of columns after a read depends only on the elements in the current file.
    ''' </summary>
    Sub faturaxmloku()
        faturafis.Rows.Clear() : faturacari.Rows.Clear() : irsaliye.Rows.Clear() : faturasatir.Rows.Clear() : faturafisbilgi.Rows.Clear() : faturafis.Columns.Clear()
        faturafis.Columns.Add("ID")
        faturafis.Columns.Add("SATISTEMSILCISIKODU")
        faturafis.Columns.Add("DAGITICIKODU")
        faturafis.Columns.Add("PAYMENT_CODE")
        faturafis.Columns.Add("ARACKODU")
        faturafis.Columns.Add("ARACPLAKA")
        faturafis.Columns.Add("SEVKNO")
        faturafis.Columns.Add("SOURCE_WH")
        faturafis.Columns.Add("HATA")
        faturafis.Columns.Add("XML")

        faturacari.Columns.Clear()
        faturacari.Columns.Add("ID")

        irsaliye.Columns.Clear()
        irsaliye.Columns.Add("ID")

        faturasatir.Columns.Clear()
        faturasatir.Columns.Add("ID")
        faturasatir.Columns.Add("TYPE")
        faturasatir.Columns.Add("FATREF")
        faturasatir.Columns.Add("TUR")
        faturasatir.Columns.Add("BIRIMSETREF")
        faturasatir.Columns.Add("BIRIMSETCODE")
        faturasatir.Columns.Add("AMBAR")
        faturasatir.Columns.Add("HATA")
        faturasatir.Columns.Add("ACK")
        faturasatir.Columns.Add("ACK2")
        faturasatir.Columns.Add("TXTURUNKOD")
        faturasatir.Columns.Add("DBLMIKTAR")
        faturasatir.Columns.Add("TXTURUNBIRIM")
        faturasatir.Columns.Add("DBLBIRIMFIYAT")
        faturasatir.Columns.Add("DISCOUNT_RATE")
        faturasatir.Columns.Add("DBLKDVORANI")
        faturasatir.Columns.Add("DBLNETFIYAT")
        faturasatir.Columns.Add("DBLISKYUZDE1")
        faturasatir.Columns.Add("DBLISKYUZDE2")
        faturasatir.Columns.Add("DBLISKYUZDE3")
        faturasatir.Columns.Add("DBLISKYUZDE4")
        faturasatir.Columns.Add("DBLISKYUZDE5")
        faturasatir.Columns.Add("DBLISKYUZDE6")
        faturasatir.Columns.Add("DBLISKYUZDE7")
        faturasatir.Columns.Add("DBLISKYUZDE8")
        faturasatir.Columns.Add("DBLISKYUZDE9")
        faturasatir.Columns.Add("DBLISKYUZDE10")
        faturasatir.Columns.Add("DBLISKYUZDE11")
        faturasatir.Columns.Add("DBLISKYUZDE12")
        faturasatir.Columns.Add("DBLISKYUZDE13")
        faturasatir.Columns.Add("DBLISKYUZDE14")
        faturasatir.Columns.Add("DBLISKYUZDE15")

        faturafisbilgi.Columns.Clear()
        faturafisbilgi.Columns.Add("ID")

        ' Resetting the query to empty means the load at the end of this read shows every invoice.
        degiskenler.ralvilorfaturabulquery = ""

        Dim rowfis As System.Data.DataRow
        Dim rowsatir As System.Data.DataRow
        Dim rowcari As System.Data.DataRow
        Dim rowirsaliye As System.Data.DataRow
        Dim sayacfis As Integer = 0
        Dim sayacsatir As Integer = 0
        Dim sayaccari As Integer = 0
        Dim sayacirsaliye As Integer = 0
        Dim sayacfisbilgi As Integer = 0
        Dim satirxml As String = ""
        Dim kacinciindex As String = ""
        GridControl1.DataSource = Nothing : GridControl2.DataSource = Nothing
        Application.DoEvents()
        Dim kacinci As Long
        Dim xdocumantackhayati As XmlDocument
        Dim xdocumanfis As XmlDocument
        Dim xdocumantirsaliye As XmlDocument
        Dim xnodelistesayisi As Integer
        Dim yaziyama As String = "Okunuyor..." : progresTex(yaziyama)
        Try
            xdocumantackhayati = New XmlDocument : xdocumanfis = New XmlDocument : xdocumantirsaliye = New XmlDocument
            xdocumantackhayati.Load(faturaxmlyolu)
            xnodelistesayisi = xdocumantackhayati.DocumentElement.ChildNodes.Count
            progresMax(xnodelistesayisi)
            ' The INVOICE node count (sayacfis) becomes each invoice's ID, and the same value is
            ' written into FATREF on its lines. IDs therefore run 1, 2, 3 in file order.
            For Each xElementCarilar As XmlElement In xdocumantackhayati.SelectNodes("//SALES_INVOICES//INVOICE")
                sayacfis = sayacfis + 1 : progresValue(sayacfis) : rowfis = faturafis.NewRow()
                rowfis("ID") = sayacfis : faturafis.Rows.Add(rowfis) : satirxml = ""
                For Each node As XmlNode In xElementCarilar.ChildNodes
                    ' A column is added the first time an element name appears, so later invoices
                    ' fill the same column. An invoice lacking that element leaves it DBNull, and
                    ' a repeated element keeps its last value.
                    If Not (faturafis.Columns.Contains(node.Name)) Then faturafis.Columns.Add(node.Name)
                    faturafis.Rows(faturafis.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    If node.Name = "TRANSACTIONS" Then satirxml = node.InnerXml
                Next
                ' The captured TRANSACTIONS content is parsed as its own document, prefixed with
                ' the XML resource text. This keeps the TRANSACTION query below limited to this
                ' invoice. satirxml is reset per invoice, so an invoice without TRANSACTIONS
                ' yields no lines.
                xdocumanfis.LoadXml(My.Resources.XML.ToString & vbNewLine & "<TRANSACTIONS>" & vbNewLine & satirxml & vbNewLine & "</TRANSACTIONS>")
                For Each xElementRow As XmlElement In xdocumanfis.SelectNodes("//TRANSACTIONS//TRANSACTION")
                    ' The counter advances even when the line is skipped below, so line IDs can
                    ' have gaps.
                    sayacsatir = sayacsatir + 1 : rowsatir = faturasatir.NewRow()
                    rowsatir("ID") = sayacsatir
                    ' The fifteen discount slots default to "0" so a line whose XML omits them is
                    ' never treated as discounted. XML values copied below replace these defaults.
                    rowsatir("DBLISKYUZDE1") = "0"
                    rowsatir("DBLISKYUZDE2") = "0"
                    rowsatir("DBLISKYUZDE3") = "0"
                    rowsatir("DBLISKYUZDE4") = "0"
                    rowsatir("DBLISKYUZDE5") = "0"
                    rowsatir("DBLISKYUZDE6") = "0"
                    rowsatir("DBLISKYUZDE7") = "0"
                    rowsatir("DBLISKYUZDE8") = "0"
                    rowsatir("DBLISKYUZDE9") = "0"
                    rowsatir("DBLISKYUZDE10") = "0"
                    rowsatir("DBLISKYUZDE11") = "0"
                    rowsatir("DBLISKYUZDE12") = "0"
                    rowsatir("DBLISKYUZDE13") = "0"
                    rowsatir("DBLISKYUZDE14") = "0"
                    rowsatir("DBLISKYUZDE15") = "0"
                    ' Only the first child is inspected. A line whose first element is not TYPE is
                    ' dropped, and source lines of TYPE "2" are dropped because discount rows are
                    ' generated here instead. A TRANSACTION with no children throws and ends the
                    ' read through the outer Catch.
                    If xElementRow.ChildNodes.Item(0).Name = "TYPE" And Trim(xElementRow.ChildNodes.Item(0).InnerText) <> "2" Then
                        faturasatir.Rows.Add(rowsatir)
                        For Each nodesatir As XmlNode In xElementRow.ChildNodes
                            If Not (faturasatir.Columns.Contains(nodesatir.Name)) Then faturasatir.Columns.Add(nodesatir.Name)
                            ' FATREF is written after the XML values, so it always holds the
                            ' invoice counter even if the XML has its own FATREF element.
                            faturasatir.Rows(faturasatir.Rows.Count - 1)(nodesatir.Name) = Trim(nodesatir.InnerText) : faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = sayacfis
                        Next
                        Dim sutun As Long = 0
                        ' Remembers the index of the product line before discount rows are
                        ' appended, since Rows.Count - 1 moves with each added row.
                        sutun = faturasatir.Rows.Count - 1
                        For i = 1 To 15
                            ' The discount slot is text and VB converts it to Double for this
                            ' comparison. An empty slot counts as no discount; a non-numeric value
                            ' throws here and ends the whole read through the outer Catch.
                            If faturasatir.Rows(sutun)("DBLISKYUZDE" & i).ToString <> "" AndAlso faturasatir.Rows(sutun)("DBLISKYUZDE" & i).ToString > 0 Then
                                ' Each non-zero slot becomes its own TYPE "2" row after the
                                ' product line. Example: DBLISKYUZDE1 = "10" and DBLISKYUZDE2 =
                                ' "5" give two rows carrying DISCOUNT_RATE "10" and "5", both with
                                ' the same FATREF.
                                sayacsatir = sayacsatir + 1 : rowsatir = faturasatir.NewRow()
                                rowsatir("ID") = sayacsatir
                                rowsatir("DBLISKYUZDE1") = "0"
                                rowsatir("DBLISKYUZDE2") = "0"
                                rowsatir("DBLISKYUZDE3") = "0"
                                rowsatir("DBLISKYUZDE4") = "0"
                                rowsatir("DBLISKYUZDE5") = "0"
                                rowsatir("DBLISKYUZDE6") = "0"
                                rowsatir("DBLISKYUZDE7") = "0"
                                rowsatir("DBLISKYUZDE8") = "0"
                                rowsatir("DBLISKYUZDE9") = "0"
                                rowsatir("DBLISKYUZDE10") = "0"
                                rowsatir("DBLISKYUZDE11") = "0"
                                rowsatir("DBLISKYUZDE12") = "0"
                                rowsatir("DBLISKYUZDE13") = "0"
                                rowsatir("DBLISKYUZDE14") = "0"
                                rowsatir("DBLISKYUZDE15") = "0"
                                faturasatir.Rows.Add(rowsatir)
                                faturasatir.Rows(faturasatir.Rows.Count - 1)("TYPE") = "2"
                                faturasatir.Rows(faturasatir.Rows.Count - 1)("DISCOUNT_RATE") = Trim(faturasatir.Rows(sutun)("DBLISKYUZDE" & i).ToString)
                                faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = sayacfis
                            End If
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            ' The cancel flag is checked once parsing ends, so a cancel requested during the read
            ' skips the grid load.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' Errors from faturayukle are swallowed here; faturayukle reports its own failures.
            Try
                faturayukle()
            Catch
            End Try

            progresKapat()
        Catch
            ' Clearing the path makes the refresh and search buttons refuse to run until a file is
            ' read again.
            progresKapat() : faturaxmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Scans faturaturliste slots 1 to 30 and returns the index of the last match as text, or ""
    ''' when none matches. Example: matches at 3 and 7 return "7". Slot 0 is never checked.
    ''' </summary>
    Function fatturbul(deger As String) As String
        Dim dondur As String = ""
        For i = 1 To 30
            If faturaturliste(i) = deger Then
                dondur = i
            End If
        Next
        Return dondur
    End Function
    ''' <summary>
    ''' Builds RALVILOR.BASLIK from faturafis and then applies the stored filter. It needs
    ''' faturaxmlyolu set and faturafis filled by faturaxmloku.
    ''' </summary>
    Sub faturayukle()
        If faturaxmlyolu = "" Then XtraMessageBox.Show("Fatura Xml Dosyası Seçiniz..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Dim yaziyama As String = "Yükleniyor..." : progresTex(yaziyama)
        Hatakaydet(True, Hatayeri.AMBARHATA, "")
        GridControl1.DataSource = Nothing
        Try
            faturaayaroku()
            ' Both typed tables are emptied first so a reload does not duplicate rows, and the
            ' line grid is unbound because its contents belong to the previous selection.
            Me.RALVILOR.BASLIK.Clear() : Me.RALVILOR.BASLIK.Rows.Clear() : Me.RALVILOR.SATIR.Clear() : Me.RALVILOR.SATIR.Rows.Clear() : GridControl2.DataSource = Nothing

            Dim rowbaslik As System.Data.DataRow
            Dim rowsevksatir As System.Data.DataRow
            ' Select("") returns every faturafis row as an array, whose length sets the progress
            ' maximum.
            Dim rowsayac As Integer = 0 : Dim ralvilorcari() As System.Data.DataRow = faturafis.Select("") : Dim sayi As Integer = ralvilorcari.Count : progresMax(sayi)

            For Each drow In ralvilorcari
                Application.DoEvents()
                rowsayac = rowsayac + 1 : progresValue(rowsayac)
                ' Checked on every invoice so a cancel stops the copy part way. BASLIK then holds
                ' only the rows copied so far and no filter is applied.
                If yuklemeiptal = True Then
                    progresKapat() : Exit Sub
                End If
                Application.DoEvents()


                rowbaslik = Me.RALVILOR.BASLIK.NewRow()
                rowbaslik("ID") = drow("ID").ToString
                rowbaslik("SEC") = "0"
                rowbaslik("HATA") = ""
                ' REF carries the invoice counter that faturasatir.FATREF holds; faturasatiryukle
                ' relies on this to find the lines.
                rowbaslik("REF") = drow("ID").ToString
                rowbaslik("TUR") = ""
                ' These columns exist only if the XML had elements with these names. If one is
                ' absent from every invoice, the indexer throws and the outer Catch reports a load
                ' error.
                rowbaslik("TURBUL") = drow("TYPE").ToString
                rowbaslik("CRKOD") = drow("TXTMUSTERIKOD").ToString
                rowbaslik("CARI") = ""
                rowbaslik("VAR") = "0"
                rowbaslik("EFAT") = "0"
                rowbaslik("NO") = drow("TXTMATBUNO").ToString
                rowbaslik("TARIH") = drow("TRHISLEMTARIHI").ToString
                rowbaslik("BNO") = drow("TXTMATBUNO").ToString
                rowbaslik("BNOTARIH") = drow("TRHISLEMTARIHI").ToString
                rowbaslik("IND") = drow("DBLISKONTOTUTARI").ToString
                rowbaslik("TOP") = drow("DBLBRUTTUTAR").ToString
                rowbaslik("EKVERGI") = "0"
                rowbaslik("KDV") = drow("DBLKDVTUTARI").ToString
                rowbaslik("NET") = drow("DBLNETTUTAR").ToString
                rowbaslik("ISYERI") = ""
                rowbaslik("AMBAR") = drow("SOURCE_WH").ToString
                rowbaslik("ODPLN") = drow("PAYMENT_CODE").ToString
                rowbaslik("TICISLGRP") = ""
                rowbaslik("SATICI") = drow("LNGSTKOD").ToString
                rowbaslik("ODMDRM") = ""
                rowbaslik("IRSNO") = drow("TXTMATBUNO").ToString
                rowbaslik("SEVKCARINO") = ""
                rowbaslik("SEVKCARI") = ""
                rowbaslik("SEVKHESAPKOD") = ""
                rowbaslik("ISLEM") = ""
                Me.RALVILOR.BASLIK.Rows.Add(rowbaslik)


            Next
            Try
                ' An empty query selects all rows, and a query left by the search dialog narrows
                ' the list.
                Faturaaramayukle(degiskenler.ralvilorfaturabulquery)
            Catch
            End Try
        Catch
            progresKapat() : faturaxmlyolu = ""
            XtraMessageBox.Show("Fatura Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Filters BASLIK with a DataTable filter expression, runs hatakontrol on the result and binds
    ''' it to GridControl1.
    ''' </summary>
    Sub Faturaaramayukle(query As String)
        konrtoledilendata.Columns.Clear() : konrtoledilendata.Clear()
        Try
            ' CopyToDataTable makes a new table, so grid edits change this copy, not BASLIK. When
            ' the filter matches nothing it throws, which lands in the "no record" message below.
            konrtoledilendata = (Me.RALVILOR.BASLIK.Select(query)).CopyToDataTable
            Try
                ' A failure in hatakontrol is reported but the rows are still bound and shown.
                hatakontrol()
            Catch
                XtraMessageBox.Show("Hata Kontrol " & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' Unbinding first forces both grids to rebuild, since the old line rows may not belong
            ' to any listed invoice.
            GridControl1.DataSource = Nothing : GridControl2.DataSource = Nothing
            GridControl1.DataSource = konrtoledilendata : Me.GridControl1.Refresh() : GridControl1.RefreshDataSource()
            progresKapat() : hataformuAc()
        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Asks the search dialog for a new filter and starts a reload through the progress form. It
    ''' needs a read file and at least one visible row.
    ''' </summary>
    Sub arabul()
        If faturaxmlyolu = "" Then XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        End If
        ' Cleared before the dialog opens, so a cancelled search leaves an empty query, which
        ' selects all invoices.
        degiskenler.ralvilorfaturabulquery = ""
        ' The dialog must set ralvilorfaturaaramatamam to True, otherwise the search is treated as
        ' cancelled.
        ralvilorfaturabulform.ShowDialog() : If degiskenler.ralvilorfaturaaramatamam = False Then Exit Sub
        ' The cancel flag is reset so the new load is not stopped by an earlier cancel.
        yuklemeiptal = False
        progresformu.yer = "ralvilorfaturayukle" : progresAc()
    End Sub
    ''' <summary>
    ''' Refresh keeps the current query, unlike arabul, which asks for a new one.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If faturaxmlyolu = "" Then XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        yuklemeiptal = False
        progresformu.yer = "ralvilorfaturayukle" : progresAc()
    End Sub
    ''' <summary>
    ''' Same refresh as the toolbar button, started from the menu.
    ''' </summary>
    Private Sub yenilemenu_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilemenu.ItemClick
        If faturaxmlyolu = "" Then XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        yuklemeiptal = False
        progresformu.yer = "ralvilorfaturayukle" : progresAc()
    End Sub
    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        ' Writes the edited value into the focused cell while it is still being edited, so it is
        ' already in the data source before the editor closes.
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub

    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' The context menu opens only over a data row, at the clicked point converted to screen
        ' coordinates.
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    Private Sub GridView1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Any non-empty HATA text marks the whole header row in red.
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub GridView2_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        ' Same red marking for the line grid, driven by the line's HATA value.
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Row clicks and selection changes both refresh the line grid, so keyboard and mouse
    ''' navigation show the same lines.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        faturasatiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        faturasatiryukle()
    End Sub
    ''' <summary>
    ''' Shows the lines of the focused header row by copying the matching faturasatir rows into
    ''' RALVILOR.SATIR and binding it to GridControl2.
    ''' </summary>
    Sub faturasatiryukle()
        Try
            Me.RALVILOR.SATIR.Clear() : Me.RALVILOR.SATIR.Rows.Clear()
            Dim rowfaturasatir As System.Data.DataRow
            ' faturasatir columns are text, so the match is a string comparison. Example: REF 3
            ' builds FATREF = '3' and picks that invoice's product and discount rows.
            Dim icerir() As System.Data.DataRow = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF") & "'")
            For Each drow In icerir
                rowfaturasatir = Me.RALVILOR.SATIR.NewRow()
                rowfaturasatir("HATA") = drow("HATA").ToString
                rowfaturasatir("ID") = drow("ID").ToString
                rowfaturasatir("REF") = drow("ID").ToString
                rowfaturasatir("TUR") = drow("TYPE").ToString
                rowfaturasatir("KODU") = drow("TXTURUNKOD").ToString
                rowfaturasatir("ACK") = ""
                rowfaturasatir("ACK2") = ""
                rowfaturasatir("MIKTAR") = drow("DBLMIKTAR").ToString
                rowfaturasatir("BIRIM") = drow("TXTURUNBIRIM").ToString
                rowfaturasatir("BFIYAT") = drow("DBLBIRIMFIYAT").ToString
                ' Only the generated discount rows carry DISCOUNT_RATE, unless the XML line had
                ' its own element with that name.
                rowfaturasatir("YUZDE") = drow("DISCOUNT_RATE").ToString
                rowfaturasatir("KDVORAN") = drow("DBLKDVORANI").ToString
                rowfaturasatir("TUTAR") = drow("DBLNETFIYAT").ToString
                rowfaturasatir("KDVTUTAR") = "0"
                rowfaturasatir("AMBAR") = ""
                Me.RALVILOR.SATIR.Rows.Add(rowfaturasatir)
            Next
            GridControl2.DataSource = Me.RALVILOR.SATIR
        Catch
            XtraMessageBox.Show("Fatura Yüklemede Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
