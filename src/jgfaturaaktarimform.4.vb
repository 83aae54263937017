' Loads an invoice export XML into in-memory tables, builds the header grid from them and shows
' the lines of whichever header is focused. faturaxmloku reads the file into five staging tables
' and then calls faturayukle. faturayukle turns the active invoice rows into FATURA.BASLIK rows,
' joining dispatch and installment data by reference. Faturaaramayukle filters those rows with
' faturabulquery and binds the result to GridControl1. Row clicks and selection changes call
' faturasatiryukle, which fills FATURA.SATIR for GridControl2. The search and refresh buttons
' restart the load through the progress form, which is keyed "faturayukle", and the yuklemeiptal
' flag stops any stage between steps.
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports System.Xml
Imports JALLEREN.transfer.aktarim
Imports System.Security.Cryptography
Imports System.Data.SQLite
Imports System.Linq
Imports System.Data
Imports DevExpress.XtraEditors
Imports JALLEREN.JALLEREN
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Rebuilds every staging table from scratch on each read, so a second file never mixes with
    ''' rows or dynamic columns left by the first.
    ''' </summary>
    Sub faturaxmloku()
        faturafis.Rows.Clear()
        faturacari.Rows.Clear()
        irsaliye.Rows.Clear()
        faturasatir.Rows.Clear()
        faturafisbilgi.Rows.Clear()
        Dim drw As DataRow

        ' These columns are declared before parsing so that faturayukle can read them even when
        ' the XML lacks the element; a missing value then reads back as an empty string through
        ' DBNull.ToString.
        faturafis.Columns.Clear()
        faturafis.Columns.Add("ID")
        faturafis.Columns.Add("HATA")
        faturafis.Columns.Add("XML")

        faturafis.Columns.Add("Internal_Referencevalue")    'REF
        faturafis.Columns.Add("InvoiceTypevalue")           'TUR
        faturafis.Columns.Add("ARPRefCode")                 'CRKOD
        faturafis.Columns.Add("InvoiceNumbervalue")         'NO
        faturafis.Columns.Add("InvoiceDatevalue")           'TARIH
        faturafis.Columns.Add("PreassgNumbervalue")         'BNO
        faturafis.Columns.Add("PreassgDatevalue")           'BNOTARIH
        faturafis.Columns.Add("TotalExpensesvalue")
        faturafis.Columns.Add("TotalDiscountsvalue")        'IND
        faturafis.Columns.Add("TotalDiscountedvalue")       'TOP
        faturafis.Columns.Add("TotalVatvalue")              'KDV
        faturafis.Columns.Add("TotalNetvalue")              'NET

        faturafis.Columns.Add("DivisionRefvalue")           'ISYERI
        faturafis.Columns.Add("SourceWHRefvalue")           'AMBAR
        faturafis.Columns.Add("PayPlanRefCode")           'ODPLN


        faturafis.Columns.Add("TradingGrpCodevalue")        'TICISLGRP
        faturafis.Columns.Add("SalePersonRefCode")          'SATICI

        faturafis.Columns.Add("PayStatusvalue")              'ODMDRM
        faturafis.Columns.Add("BOStatusvalue")

        ' The line, dispatch and installment tables follow the same pattern: a fixed base set of
        ' columns, widened later by whatever attributes the XML carries.
        faturacari.Columns.Clear()
        faturacari.Columns.Add("ID")
        faturacari.Columns.Add("BOStatusvalue")

        irsaliye.Columns.Clear()
        irsaliye.Columns.Add("ID")
        irsaliye.Columns.Add("SlipNumbervalue")
        irsaliye.Columns.Add("ShipmentLocRefCode")
        irsaliye.Columns.Add("ARPOfReceiptCode")
        irsaliye.Columns.Add("BOStatusvalue")
        irsaliye.Columns.Add("InvoiceRefvalue")

        faturasatir.Columns.Clear()
        faturasatir.Columns.Add("ID")
        faturasatir.Columns.Add("HATA")
        faturasatir.Columns.Add("ACK")
        faturasatir.Columns.Add("ACK2")

        faturasatir.Columns.Add("SlipNumbervalue")
        faturasatir.Columns.Add("ShipmentLocRefCode")
        faturasatir.Columns.Add("ARPOfReceiptCode")
        faturasatir.Columns.Add("Internal_Referencevalue")

        faturasatir.Columns.Add("BOStatusvalue")
        faturasatir.Columns.Add("DetailCategoryvalue")
        faturasatir.Columns.Add("DECalcMethodvalue")

        faturasatir.Columns.Add("TransTypevalue")
        faturasatir.Columns.Add("DiscountRatevalue")
        faturasatir.Columns.Add("UOMRefCode")
        faturasatir.Columns.Add("Pricevalue")

        faturasatir.Columns.Add("VATRatevalue")
        faturasatir.Columns.Add("Totalvalue")
        faturasatir.Columns.Add("VATAmountvalue")
        faturasatir.Columns.Add("SourceWHRefvalue")


        faturafisbilgi.Columns.Clear()
        faturafisbilgi.Columns.Add("ID")
        faturafisbilgi.Columns.Add("ParentSlipRefvalue")
        faturafisbilgi.Columns.Add("BOStatusvalue")

        ' An empty query makes the later FATURA.BASLIK.Select return all rows, so a fresh read
        ' shows every invoice until a search sets a filter.
        faturabulquery = ""
        ' Each counter numbers the rows of one table, starting at 1 for each read; the IDs are not
        ' shared across tables.
        Dim kayitid As Integer = 0 : Dim sirno As Integer = 0 : Dim adresid As Integer = 0 : Dim satirid As Integer = 0 : Dim kalemid As Integer = 0
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing
        ' DoEvents lets the progress form repaint and lets its cancel button set yuklemeiptal
        ' between stages.
        Application.DoEvents()
        progresTex("Okunuyor...")
        progresMax(5)
        Application.DoEvents()
        Try
            Dim xmlning As New XmlDocument
            ' With the resolver cleared, Load fetches no external DTDs or entities named in the
            ' file.
            xmlning.XmlResolver = Nothing
            xmlning.Load(faturaxmlyolu)
            '-------------------------faturalar aktarılıyor
            For Each elemanlar As XmlElement In xmlning.SelectNodes("//LOBOInvoice")
                ' Each invoice gets one row with XML="0" and BOStatusvalue="1". A BOStatus child
                ' with a value attribute overwrites the latter, and faturayukle keeps only rows
                ' where it is still "1".
                kayitid += 1
                drw = faturafis.NewRow
                drw("ID") = kayitid : drw("XML") = "0" : drw("BOStatusvalue") = "1"
                faturafis.Rows.Add(drw)
                ' Flattens one level: every attribute of every child element becomes a column
                ' named element name plus attribute name. For example, <InvoiceNumber
                ' value="A12"/> fills column "InvoiceNumbervalue" with "A12". Text content and
                ' deeper children are ignored.
                For a As Integer = 0 To elemanlar.ChildNodes.Count - 1
                    If elemanlar.ChildNodes.Item(a).NodeType = XmlNodeType.Element Then
                        For Each element_attribute As XmlAttribute In elemanlar.ChildNodes.Item(a).Attributes
                            ' A column is added the first time any record uses that name, so
                            ' earlier rows hold DBNull for it.
                            If Not faturafis.Columns.Contains(elemanlar.ChildNodes.Item(a).Name & element_attribute.Name) Then
                                faturafis.Columns.Add(elemanlar.ChildNodes.Item(a).Name & element_attribute.Name)
                            End If
                            ' The two date attributes are stored as numbers and converted through
                            ' CLng. An empty or non-numeric value makes CLng raise, which ends the
                            ' whole read in the outer Catch.
                            If elemanlar.ChildNodes.Item(a).Name & element_attribute.Name = "InvoiceDatevalue" Then
                                faturafis.Rows(faturafis.Rows.Count - 1)(elemanlar.ChildNodes.Item(a).Name & element_attribute.Name) = jaguartarihinidatedonustur(CLng(element_attribute.Value))
                            ElseIf elemanlar.ChildNodes.Item(a).Name & element_attribute.Name = "PreassgDatevalue" Then
                                faturafis.Rows(faturafis.Rows.Count - 1)(elemanlar.ChildNodes.Item(a).Name & element_attribute.Name) = jaguartarihinidatedonustur(CLng(element_attribute.Value))
                            Else
                                faturafis.Rows(faturafis.Rows.Count - 1)(elemanlar.ChildNodes.Item(a).Name & element_attribute.Name) = Trim(element_attribute.Value)
                            End If
                        Next
                    End If
                Next
            Next
            Application.DoEvents() : progresValue(1)
            ' A cancel exits between stages and leaves the stages already read in their tables.
            If yuklemeiptal = True Then progresKapat() : Exit Sub
            '------------------------IRSALİYE CARİ  aktarılıyor
            For Each elemanlar1 As XmlElement In xmlning.SelectNodes("//LOBOInvoice//DefaultDispatch//MMBOSlipHeader")
                sirno += 1
                drw = irsaliye.NewRow
                drw("ID") = sirno : drw("BOStatusvalue") = "1"
                irsaliye.Rows.Add(drw)
                For a As Integer = 0 To elemanlar1.ChildNodes.Count - 1
                    If elemanlar1.ChildNodes.Item(a).NodeType = XmlNodeType.Element Then
                        For Each element_attribute As XmlAttribute In elemanlar1.ChildNodes.Item(a).Attributes
                            If Not irsaliye.Columns.Contains(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name) Then
                                irsaliye.Columns.Add(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name)
                            End If
                            irsaliye.Rows(irsaliye.Rows.Count - 1)(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name) = Trim(element_attribute.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents() : progresValue(2)
            If yuklemeiptal = True Then progresKapat() : Exit Sub
            '------------------------cariler  aktarılıyor
            For Each elemanlar1 As XmlElement In xmlning.SelectNodes("//LOBOInvoice//ShipmentNode//FIBODeliverAddress")
                adresid += 1
                drw = faturacari.NewRow
                drw("ID") = adresid : drw("BOStatusvalue") = "1"
                faturacari.Rows.Add(drw)
                For a As Integer = 0 To elemanlar1.ChildNodes.Count - 1
                    If elemanlar1.ChildNodes.Item(a).NodeType = XmlNodeType.Element Then
                        For Each element_attribute As XmlAttribute In elemanlar1.ChildNodes.Item(a).Attributes
                            If Not faturacari.Columns.Contains(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name) Then
                                faturacari.Columns.Add(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name)
                            End If
                            faturacari.Rows(faturacari.Rows.Count - 1)(elemanlar1.ChildNodes.Item(a).Name & element_attribute.Name) = Trim(element_attribute.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents() : progresValue(3)
            If yuklemeiptal = True Then progresKapat() : Exit Sub
            '-----------------------------------fatura satirları aktarılıyor
            For Each elemanlar2 As XmlElement In xmlning.SelectNodes("//LOBOInvoice//Transactions//MMBOTransaction")
                satirid += 1
                drw = faturasatir.NewRow
                drw("ID") = satirid : drw("HATA") = "" : drw("BOStatusvalue") = "1" : drw("DetailCategoryvalue") = "0" : drw("DECalcMethodvalue") = "0"
                faturasatir.Rows.Add(drw)
                For a As Integer = 0 To elemanlar2.ChildNodes.Count - 1
                    If elemanlar2.ChildNodes.Item(a).NodeType = XmlNodeType.Element Then
                        For Each element_attribute As XmlAttribute In elemanlar2.ChildNodes.Item(a).Attributes
                            If Not faturasatir.Columns.Contains(elemanlar2.ChildNodes.Item(a).Name & element_attribute.Name) Then
                                faturasatir.Columns.Add(elemanlar2.ChildNodes.Item(a).Name & element_attribute.Name)
                            End If
                            faturasatir.Rows(faturasatir.Rows.Count - 1)(elemanlar2.ChildNodes.Item(a).Name & element_attribute.Name) = Trim(element_attribute.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents() : progresValue(4)
            If yuklemeiptal = True Then progresKapat() : Exit Sub
            '------------------------------------fatura bilgileri
            For Each elemanlar3 As XmlElement In xmlning.SelectNodes("//LOBOInvoice//Installments//FIBOPCInstallment")
                kalemid += 1
                drw = faturafisbilgi.NewRow
                drw("ID") = kalemid : drw("BOStatusvalue") = "1"
                faturafisbilgi.Rows.Add(drw)
                For a As Integer = 0 To elemanlar3.ChildNodes.Count - 1
                    If elemanlar3.ChildNodes.Item(a).NodeType = XmlNodeType.Element Then
                        For Each element_attribute As XmlAttribute In elemanlar3.ChildNodes.Item(a).Attributes
                            If Not faturafisbilgi.Columns.Contains(elemanlar3.ChildNodes.Item(a).Name & element_attribute.Name) Then
                                faturafisbilgi.Columns.Add(elemanlar3.ChildNodes.Item(a).Name & element_attribute.Name)
                            End If
                            faturafisbilgi.Rows(faturafisbilgi.Rows.Count - 1)(elemanlar3.ChildNodes.Item(a).Name & element_attribute.Name) = Trim(element_attribute.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents() : progresValue(5)
            If yuklemeiptal = True Then progresKapat() : Exit Sub

            ' Failures inside faturayukle are swallowed here because faturayukle reports its own
            ' errors.
            Try
                faturayukle()
            Catch

            End Try
        Catch

            progresKapat()
            faturaxmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Converts the staged invoice rows into FATURA.BASLIK. It runs after a read and again on each
    ''' refresh or search. It relies on faturaxmloku having filled the staging tables.
    ''' </summary>
    Sub faturayukle()
        If faturaxmlyolu = "" Then
            ' Err.Description here is whatever error state is current, often empty.
            XtraMessageBox.Show("Fatura Xml Dosyası Seçiniz..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        progresTex("Yükleniyor...")
        Hatakaydet(True, Hatayeri.AMBARHATA, "")
        GridControl1.DataSource = Nothing
        Try
            faturaayaroku()
            ' Header and line tables are emptied so that a reload never keeps rows from an earlier
            ' pass.
            FATURA.BASLIK.Clear() : FATURA.BASLIK.Rows.Clear()
            FATURA.SATIR.Clear() : FATURA.SATIR.Rows.Clear()
            GridControl2.DataSource = Nothing
            Dim sirano As Integer = 0
            ' Only rows whose BOStatusvalue is still "1" are loaded; the value is compared as
            ' text.
            Dim row() As DataRow = faturafis.Select("BOStatusvalue='1'")
            Dim drw As DataRow
            ' The progress bar is re-scaled to the number of invoices, and each pass advances it
            ' by one.
            progresMax(row.Count)
            For Each irow As DataRow In row
                Application.DoEvents()
                sirano += 1 : progresValue(sirano)
                If yuklemeiptal = True Then progresKapat() : Exit Sub
                Application.DoEvents()

                drw = FATURA.BASLIK.NewRow
                drw("ID") = irow("ID").ToString
                drw("SEC") = "0"
                drw("HATA") = ""

                drw("REF") = irow("Internal_Referencevalue").ToString
                drw("TUR") = irow("InvoiceTypevalue").ToString
                drw("CRKOD") = irow("ARPRefCode").ToString
                ' CARI, VAR, EFAT, EKVERGI and the dispatch fields start with placeholders. The
                ' joins below may overwrite the dispatch fields.
                drw("CARI") = ""
                drw("VAR") = "0"
                drw("EFAT") = "0"
                drw("NO") = irow("InvoiceNumbervalue").ToString
                drw("TARIH") = irow("InvoiceDatevalue").ToString
                drw("BNO") = irow("PreassgNumbervalue").ToString
                drw("BNOTARIH") = irow("PreassgDatevalue").ToString

                drw("IND") = irow("TotalDiscountsvalue").ToString
                drw("TOP") = irow("TotalDiscountedvalue").ToString
                drw("EKVERGI") = "0"
                drw("KDV") = irow("TotalVatvalue").ToString
                drw("NET") = irow("TotalNetvalue").ToString
                drw("ISYERI") = irow("DivisionRefvalue").ToString
                drw("AMBAR") = irow("SourceWHRefvalue").ToString

                drw("ODPLN") = irow("PayPlanRefCode").ToString
                drw("TICISLGRP") = irow("TradingGrpCodevalue").ToString
                drw("SATICI") = irow("SalePersonRefCode").ToString
                drw("ODMDRM") = irow("PayStatusvalue").ToString

                drw("IRSNO") = ""
                drw("SEVKHESAPKOD") = ""
                drw("SEVKCARINO") = ""
                drw("SEVKCARI") = ""
                drw("ISLEM") = ""
                ' InvoiceRefvalue is declared up front. When no dispatch header has an InvoiceRef
                ' child with a value attribute, the column stays empty and Select matches nothing.
                Dim row1() As DataRow = irsaliye.Select("InvoiceRefvalue='" & irow("Internal_Referencevalue").ToString & "'")
                For Each irsalow As DataRow In row1
                    drw("IRSNO") = irsalow("SlipNumbervalue").ToString
                    drw("SEVKHESAPKOD") = irsalow("ShipmentLocRefCode").ToString
                    drw("SEVKCARINO") = irsalow("ARPOfReceiptCode").ToString
                    drw("SEVKCARI") = ""
                Next
                ' ISLEM takes the BOStatusvalue of the last installment whose ParentSlipRefvalue
                ' matches. It stays empty when none do.
                Dim row2() As DataRow = faturafisbilgi.Select("ParentSlipRefvalue='" & irow("Internal_Referencevalue").ToString & "'")
                For Each islemrrow As DataRow In row2
                    drw("ISLEM") = islemrrow("BOStatusvalue").ToString
                Next

                FATURA.BASLIK.Rows.Add(drw)
            Next


            ' The last saved search filter is applied, so a refresh keeps the user's current
            ' search.
            Try
                Faturaaramayukle(faturabulquery)
            Catch

            End Try
            Exit Sub
        Catch
            progresKapat()
            faturaxmlyolu = ""
            XtraMessageBox.Show("Fatura Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Applies a DataTable filter expression to FATURA.BASLIK and binds the copy to the header
    ''' grid.
    ''' </summary>
    Sub Faturaaramayukle(query As String)
        ' The old copy is emptied before it is replaced, which detaches any view still bound to it
        ' from its rows.
        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()
        Try


            ' CopyToDataTable raises when the filter matches no rows. That lands in the Catch
            ' below and shows the "no records" message, so an empty result never replaces the
            ' grid.
            konrtoledilendata = FATURA.BASLIK.Select(query).CopyToDataTable
            Try
                ' Errors from the check are ignored so that the grid still binds.
                hatakontrol()
            Catch

            End Try
            GridControl1.DataSource = Nothing
            ' The line grid is unbound because its lines belonged to the previous header
            ' selection.
            GridControl2.DataSource = Nothing
            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            ' The progress form closes before the error form opens.
            hataformuAc()


        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub

    ''' <summary>
    ''' Entry point for a filtered reload: the search dialog sets faturabulquery, then the progress
    ''' form runs the load under the key "faturayukle".
    ''' </summary>
    Public Sub arabul()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If faturafis.Rows.Count = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The filter is reset before the dialog opens. A cancelled dialog therefore also clears
        ' the filter that the next refresh will use.
        faturabulquery = ""
        jgfaturabulform.ShowDialog()
        ' faturaaramatamam must be True after the dialog closes; otherwise nothing is reloaded.
        If faturaaramatamam = False Then Exit Sub
        ' The cancel flag is cleared so that a cancel from an earlier run does not stop this one
        ' at its first check.
        yuklemeiptal = False
        progresformu.yer = "faturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Reloads without reopening the search dialog, so the current faturabulquery filter is applied
    ''' again.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "faturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Same as the toolbar refresh, reached from the menu.
    ''' </summary>
    Private Sub yenilemenu_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilemenu.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "faturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Pushes the edited value into the focused row at once, instead of waiting for the editor to
    ''' close. Checkbox-style edits take effect on the first click this way.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub


    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' Sağ tuşa tıklandığında göster
        If e.HitInfo.InRow Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    ''' <summary>
    ''' Any non-empty HATA text colours the whole header row red.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the line grid, using each line's own HATA column.
    ''' </summary>
    Private Sub GridView2_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Both a click and a selection change rebuild the lines, so keyboard moves refresh the line
    ''' grid too.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        faturasatiryukle()
    End Sub
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        faturasatiryukle()
    End Sub

    ''' <summary>
    ''' Shows the lines of the focused header by joining faturasatir to that header's REF, which
    ''' holds the invoice's internal reference.
    ''' </summary>
    Public Sub faturasatiryukle()
        Try
            FATURA.SATIR.Clear()
            FATURA.SATIR.Rows.Clear()
            Dim drw As DataRow
            ' This filter needs an InvoiceRefvalue column in faturasatir. The column exists only
            ' if some transaction had an InvoiceRef element with a value attribute; otherwise
            ' Select raises and the Catch shows the message.
            Dim row1() As DataRow = faturasatir.Select("BOStatusvalue='1' AND InvoiceRefvalue = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF") & "'")
            For Each Irow As DataRow In row1
                drw = FATURA.SATIR.NewRow
                drw("HATA") = Irow("HATA").ToString
                drw("ID") = Irow("ID").ToString

                ' A line's REF is its own internal reference, not the invoice's reference that was
                ' used for the join.
                drw("REF") = Irow("Internal_Referencevalue").ToString
                drw("TUR") = Irow("TransTypevalue").ToString
                ' Detail lines (category "1") get a "-1" suffix on their type. For example, type
                ' "4" shows as "4-1".
                If Irow("DetailCategoryvalue").ToString = "1" Then drw("TUR") = Irow("TransTypevalue").ToString & "-1"
                ' Master_ReferenceCode and Quantityvalue are not declared in advance. If no line
                ' in the file carries them, this read raises and the Catch shows the message.
                drw("KODU") = Irow("Master_ReferenceCode").ToString
                drw("ACK") = Irow("ACK").ToString
                drw("ACK2") = Irow("ACK2").ToString
                drw("MIKTAR") = Irow("Quantityvalue").ToString
                drw("BIRIM") = Irow("UOMRefCode").ToString
                drw("BFIYAT") = Irow("Pricevalue").ToString
                drw("YUZDE") = Irow("DiscountRatevalue").ToString
                drw("KDVORAN") = Irow("VATRatevalue").ToString
                drw("TUTAR") = Irow("Totalvalue").ToString
                drw("KDVTUTAR") = Irow("VATAmountvalue").ToString
                drw("AMBAR") = Irow("SourceWHRefvalue").ToString

                FATURA.SATIR.Rows.Add(drw)
            Next
            ' FATURA.SATIR is bound directly, so the grid shows this table, which is cleared again
            ' on the next selection.
            GridControl2.DataSource = FATURA.SATIR
        Catch
            XtraMessageBox.Show("Fatura Yüklemede Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
End Class
