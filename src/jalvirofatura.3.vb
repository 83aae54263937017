' Reads an invoice XML export into in-memory DataTables, builds header rows for invoices not
' marked cancelled, and shows them with their lines in two DevExpress grids. faturaxmloku parses
' the file into faturafis, faturasatir, faturaurun and faturacari, then calls faturayukle.
' faturayukle copies faturafis rows into JALVIRO.BASLIK and passes jalvirofaturabulquery to
' Faturaaramayukle, which filters that table into konrtoledilendata for GridControl1. Choosing a
' header row calls faturasatiryukle, which rebuilds JALVIRO.SATIR from the faturasatir rows whose
' FATREF matches the row's REF and binds it to GridControl2. Shared state ties these together:
' faturaxmlyolu must be non-empty for the load, refresh and search actions, and yuklemeiptal stops
' the parse and load loops.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports System.Xml
Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds every parse table from scratch by clearing rows and columns and declaring a fixed
    ''' set of columns before any XML is read. Other columns are added on demand from element names,
    ''' so the schema follows the file. The declared ones make later reads such as drw("FISTIPI")
    ''' return empty text instead of throwing when the file lacks that element.
    ''' </summary>
    Public Sub faturaxmloku()
        faturafis.Rows.Clear()
        faturacari.Rows.Clear()
        irsaliye.Rows.Clear()
        faturasatir.Rows.Clear()
        faturafisbilgi.Rows.Clear()

        faturafis.Columns.Clear()
        faturafis.Columns.Add("ID")
        faturafis.Columns.Add("SATISTEMSILCISIKODU")
        faturafis.Columns.Add("DAGITICIKODU")
        faturafis.Columns.Add("ARACKODU")
        faturafis.Columns.Add("ARACPLAKA")
        faturafis.Columns.Add("SEVKNO")
        faturafis.Columns.Add("HATA")
        faturafis.Columns.Add("XML")
        faturafis.Columns.Add("FISTIPI")
        faturafis.Columns.Add("FISID")
        faturafis.Columns.Add("FISNO")
        faturafis.Columns.Add("NO")
        faturafis.Columns.Add("BNO")
        faturafis.Columns.Add("NOTES1")
        faturafis.Columns.Add("IRSTARIH")
        faturafis.Columns.Add("IPTAL")
        faturafis.Columns.Add("TARIH")
        faturafis.Columns.Add("MUSKODU")
        faturafis.Columns.Add("MUSADI")
        faturafis.Columns.Add("VERGIDAIRESI")
        faturafis.Columns.Add("VERGINO")
        faturafis.Columns.Add("DEPOKODU")
        faturafis.Columns.Add("ODEMETIPI")
        faturafis.Columns.Add("TOPLAMBRUT")
        faturafis.Columns.Add("TOPLAMISKONTO")
        faturafis.Columns.Add("TOPLAMKDV")
        faturafis.Columns.Add("TOPLAMNET")
        faturafis.Columns.Add("VADETARIHI")

        faturacari.Columns.Clear()
        faturacari.Columns.Add("ID")

        faturaurun.Rows.Clear()
        faturaurun.Columns.Clear()
        faturaurun.Columns.Add("ID")

        irsaliye.Columns.Clear()
        irsaliye.Columns.Add("ID")


        faturasatir.Columns.Clear()
        faturasatir.Columns.Add("ID")
        ' FATREF and TUR are declared up front because every KALEM and ISKONTO row writes them,
        ' whatever elements the file holds.
        faturasatir.Columns.Add("FATREF")
        faturasatir.Columns.Add("TUR")
        faturasatir.Columns.Add("BIRIMSETREF")
        faturasatir.Columns.Add("BIRIMSETCODE")
        faturasatir.Columns.Add("AMBAR")
        faturasatir.Columns.Add("HATA")
        faturasatir.Columns.Add("ACK")
        faturasatir.Columns.Add("ACK2")
        faturasatir.Columns.Add("price")
        faturasatir.Columns.Add("KODU")
        faturasatir.Columns.Add("ADI")
        faturasatir.Columns.Add("TIPI")
        faturasatir.Columns.Add("ORAN")
        faturasatir.Columns.Add("TUTAR")


        faturafisbilgi.Columns.Clear()
        faturafisbilgi.Columns.Add("ID")

        ' The filter is reset with each new file, and an empty Select filter matches every row, so
        ' the first load lists all headers.
        jalvirofaturabulquery = ""

        Dim dtrow, dtrow2 As DataRow

        Dim cntr, cntr2, cntr3, cntr4, cntr5 As Integer
        cntr = 0
        cntr2 = 0
        cntr3 = 0
        cntr4 = 0
        cntr5 = 0

        Dim veriiskxml, veriiskxml2 As String

        veriiskxml = ""
        veriiskxml2 = ""

        ' Both grids stay unbound while the tables refill; GridControl1 is rebound in
        ' Faturaaramayukle and GridControl2 in faturasatiryukle.
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing


        Application.DoEvents()

        progresTex("Okunuyor...")
        progresMax(5)
        Application.DoEvents()

        Try
            Dim xmlbaslik As String
            Dim xmlbaslik2 As String
            ' The whole file is wrapped in a single RSTFATURA root: its first line is swapped for
            ' the resource header text plus an opening tag, and a closing tag is appended. FISLER,
            ' URUNLER and MUSTERILER then sit under one root. Replace changes every occurrence of
            ' the first line's text, not just the first.
            xmlbaslik = File.ReadLines(faturaxmlyolu, System.Text.Encoding.Default).First
            xmlbaslik2 = File.ReadAllText(faturaxmlyolu, System.Text.Encoding.Default)
            xmlbaslik2 = Replace(xmlbaslik2, xmlbaslik, My.Resources.XML.ToString & vbCrLf & "<RSTFATURA>")
            xmlbaslik2 = xmlbaslik2 & "</RSTFATURA>"

            Dim xmlHesDoc As New XmlDocument
            Dim xmlHesDocIsk As New XmlDocument
            Dim xmlHesDocKdv As New XmlDocument
            Dim xmlHesDocSip As New XmlDocument
            Dim xmlHesDocCari As New XmlDocument
            ' With XmlResolver set to Nothing, LoadXml does not resolve external DTDs or entities
            ' referenced by the text.
            xmlHesDoc.XmlResolver = Nothing
            xmlHesDocIsk.XmlResolver = Nothing
            xmlHesDocKdv.XmlResolver = Nothing
            xmlHesDocSip.XmlResolver = Nothing
            xmlHesDocCari.XmlResolver = Nothing
            xmlHesDoc.LoadXml(xmlbaslik2)

            ' The maximum is the number of FIS elements.
            progresMax(xmlHesDoc.SelectNodes("//RSTFATURA//FISLER//FIS").Count)

            ' Each FIS becomes one faturafis row. Each child element's name becomes a column if it
            ' is missing, and the column holds the child's trimmed InnerText. A child with nested
            ' elements therefore stores the joined text of all its descendants.
            For Each subNodes As XmlElement In xmlHesDoc.SelectNodes("//RSTFATURA//FISLER//FIS")
                cntr = cntr + 1
                progresValue(cntr)
                dtrow = faturafis.NewRow()
                ' This running number links the tables: it is written to FATREF on every line of
                ' this invoice and copied to REF in JALVIRO.BASLIK, which faturasatiryukle
                ' matches on.
                dtrow("ID") = cntr
                faturafis.Rows.Add(dtrow)
                For Each subNodes2 As XmlNode In subNodes.ChildNodes
                    If faturafis.Columns.Contains(subNodes2.Name) = False Then
                        faturafis.Columns.Add(subNodes2.Name)
                    End If
                    faturafis.Rows(faturafis.Rows.Count - 1)(subNodes2.Name) = Trim(subNodes2.InnerText)
                    ' Only the last child's InnerXml survives the loop, so the KALEM lines come
                    ' from whichever element is last inside FIS. If that element holds only text,
                    ' the KALEMLER wrapper still parses but yields no KALEM.
                    veriiskxml = subNodes2.InnerXml
                Next

                ' The fragment gets the resource header and a KALEMLER root so it can be loaded as
                ' a document of its own and queried by XPath.
                xmlHesDocIsk.LoadXml(My.Resources.XML.ToString & vbCrLf & "<KALEMLER>" & vbCrLf & veriiskxml & vbCrLf & "</KALEMLER>")
                'iskonto alma
                For Each subNodesIsk As XmlElement In xmlHesDocIsk.SelectNodes("//KALEMLER//KALEM")
                    ' cntr2 is shared by item lines and their discount rows and is never reset per
                    ' invoice, so faturasatir IDs are unique across the file. For example, invoice
                    ' 1 with one line and one discount gives IDs 1 and 2, and invoice 2's first
                    ' line gets 3.
                    cntr2 = cntr2 + 1
                    dtrow2 = faturasatir.NewRow()
                    dtrow2("ID") = cntr2
                    faturasatir.Rows.Add(dtrow2)
                    For Each subNodes2 As XmlNode In subNodesIsk.ChildNodes
                        If faturasatir.Columns.Contains(subNodes2.Name) = False Then
                            faturasatir.Columns.Add(subNodes2.Name)
                        End If
                        faturasatir.Rows(faturasatir.Rows.Count - 1)(subNodes2.Name) = Trim(subNodes2.InnerText)
                        ' FATREF and TUR are written inside the child loop, so a KALEM with no
                        ' child elements keeps them empty and matches no invoice in
                        ' faturasatiryukle.
                        faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = cntr
                        ' TUR "0" marks an item line; faturasatiryukle takes its amount from
                        ' FIYAT.
                        faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "0"
                        ' As with FIS, the discount list is taken from the KALEM's last child.
                        veriiskxml2 = subNodes2.InnerXml

                    Next
                    If veriiskxml2 <> "" Then

                        ' The discount fragment is wrapped in an ISKONTOLAR root the same way the
                        ' lines were wrapped in KALEMLER.
                        xmlHesDocKdv.LoadXml(My.Resources.XML.ToString & vbCrLf & "<ISKONTOLAR>" & vbCrLf & veriiskxml2 & vbCrLf & "</ISKONTOLAR>")

                        For Each subNodesKdv As XmlElement In xmlHesDocKdv.SelectNodes("//ISKONTOLAR//ISKONTO")
                            cntr2 = cntr2 + 1
                            dtrow2 = faturasatir.NewRow()
                            dtrow2("ID") = cntr2
                            faturasatir.Rows.Add(dtrow2)
                            For Each subNodes2 As XmlNode In subNodesKdv.ChildNodes
                                If faturasatir.Columns.Contains(subNodes2.Name) = False Then
                                    faturasatir.Columns.Add(subNodes2.Name)
                                End If
                                faturasatir.Rows(faturasatir.Rows.Count - 1)(subNodes2.Name) = Trim(subNodes2.InnerText)
                                faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = cntr
                                ' TUR "2" marks a discount row tied to the same invoice through
                                ' FATREF; faturasatiryukle takes its amount from TUTAR.
                                faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "2"
                            Next

                        Next
                    End If
                Next

            Next

            ' Products and customers are read from separate documents loaded from the same wrapped
            ' text. Each phase resets the progress maximum and uses its own counter, so the bar
            ' restarts for each list.
            xmlHesDocCari.LoadXml(xmlbaslik2)
            progresMax(xmlHesDocCari.SelectNodes("//RSTFATURA//URUNLER//URUN").Count)

            For Each subNodes As XmlElement In xmlHesDocCari.SelectNodes("//RSTFATURA//URUNLER//URUN")
                cntr3 = cntr3 + 1
                progresValue(cntr3)
                dtrow = faturaurun.NewRow()
                ' Product and customer rows get their own IDs starting at 1, which have no link to
                ' the invoice ID.
                dtrow("ID") = cntr3
                faturaurun.Rows.Add(dtrow)
                For Each subNodes2 As XmlNode In subNodes.ChildNodes
                    If faturaurun.Columns.Contains(subNodes2.Name) = False Then
                        faturaurun.Columns.Add(subNodes2.Name)
                    End If
                    faturaurun.Rows(faturaurun.Rows.Count - 1)(subNodes2.Name) = Trim(subNodes2.InnerText)
                Next
            Next

            xmlHesDocSip.LoadXml(xmlbaslik2)
            progresMax(xmlHesDocSip.SelectNodes("//RSTFATURA//MUSTERILER//MUSTERI").Count)
            For Each subNodes As XmlElement In xmlHesDocSip.SelectNodes("//RSTFATURA//MUSTERILER//MUSTERI")
                cntr4 = cntr4 + 1
                progresValue(cntr4)
                dtrow = faturacari.NewRow()
                dtrow("ID") = cntr4
                faturacari.Rows.Add(dtrow)
                For Each subNodes2 As XmlNode In subNodes.ChildNodes
                    If faturacari.Columns.Contains(subNodes2.Name) = False Then
                        faturacari.Columns.Add(subNodes2.Name)
                    End If
                    faturacari.Rows(faturacari.Rows.Count - 1)(subNodes2.Name) = Trim(subNodes2.InnerText)
                Next
            Next

            Application.DoEvents()

            ' A cancel request stops the method before header rows are built; the parsed tables
            ' stay filled.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' Errors from faturayukle are swallowed here; its own catch already shows a message
            ' for failures in its main block.
            Try
                faturayukle()
            Catch

            End Try

            progresKapat()

        Catch
            progresKapat()
            faturaxmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Returns, as text, the last index from 1 to 30 whose faturaturliste entry equals deger, or an
    ''' empty string when none matches. For example, if entries 4 and 9 both match, it returns "9".
    ''' Index 0 is never checked.
    ''' </summary>
    Public Function fatturbul(ByVal deger As String) As String
        Dim fatbul As String
        fatbul = ""

        For cnt As Integer = 1 To 30
            If faturaturliste(cnt) = deger Then
                fatbul = cnt
            End If
        Next

        Return fatbul

    End Function
    ''' <summary>
    ''' Turns the parsed invoices into JALVIRO.BASLIK header rows, then applies the current filter
    ''' for display. Header and line tables are emptied first, so each call starts a fresh list.
    ''' </summary>
    Public Sub faturayukle()

        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Seçiniz..." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        progresTex("Yükleniyor...")
        Hatakaydet(True, Hatayeri.AMBARHATA, "")

        GridControl1.DataSource = Nothing
        Try
            faturaayaroku()

            JALVIRO.BASLIK.Clear()
            JALVIRO.BASLIK.Rows.Clear()
            JALVIRO.SATIR.Clear()
            JALVIRO.SATIR.Rows.Clear()
            GridControl2.DataSource = Nothing

            Dim br As DataRow
            Dim cntr As Integer
            cntr = 0
            Dim foundrowsbaslik() As DataRow
            ' Only invoices whose IPTAL text is exactly '0' are loaded. Rows with any other value,
            ' or with no IPTAL element (DBNull), are left out.
            foundrowsbaslik = faturafis.Select("IPTAL='0'")
            progresMax(foundrowsbaslik.Count)
            For Each drw As DataRow In foundrowsbaslik
                Application.DoEvents()

                cntr = cntr + 1
                progresValue(cntr)
                ' Cancellation is checked once per invoice. A cancel leaves BASLIK partly filled
                ' and skips the filter step.
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()
                br = JALVIRO.BASLIK.NewRow()
                ' ID and REF both carry the faturafis running number. REF is what faturasatiryukle
                ' matches against FATREF, and ID is what the NO edit handler looks up in
                ' faturafis.
                br("ID") = drw("ID").ToString
                br("SEC") = "0"
                br("HATA") = ""
                br("REF") = drw("ID").ToString
                br("TUR") = ""
                br("TURBUL") = drw("FISTIPI").ToString
                br("CRKOD") = drw("MUSKODU").ToString
                br("CARI") = drw("MUSADI").ToString
                br("VAR") = "0"
                br("EFAT") = "0"
                ' The invoice NO and TARIH fill both the number/date pair and the BNO/BNOTARIH
                ' pair, while NOTES1 receives FISNO.
                br("NO") = drw("NO").ToString
                br("TARIH") = drw("TARIH").ToString
                br("BNO") = drw("NO").ToString
                br("BNOTARIH") = drw("TARIH").ToString
                br("IND") = drw("TOPLAMISKONTO").ToString
                br("TOP") = drw("TOPLAMBRUT").ToString
                br("EKVERGI") = "0"
                br("KDV") = drw("TOPLAMKDV").ToString
                br("NET") = drw("TOPLAMNET").ToString
                br("ISYERI") = ""
                br("AMBAR") = drw("DEPOKODU").ToString
                br("ODPLN") = ""
                br("TICISLGRP") = ""
                br("SATICI") = drw("SATISTEMSILCISIKODU").ToString
                br("ODMDRM") = ""
                br("IRSNO") = ""
                br("SEVKHESAPKOD") = ""
                br("SEVKCARINO") = ""
                br("SEVKCARI") = ""
                br("ISLEM") = ""
                br("NOTES1") = drw("FISNO").ToString
                JALVIRO.BASLIK.Rows.Add(br)

            Next

            Try
                ' Failures here are swallowed because Faturaaramayukle catches an empty or invalid
                ' selection itself and reports it as no records found.
                Faturaaramayukle(jalvirofaturabulquery)
            Catch

            End Try

        Catch
            progresKapat()
            faturaxmlyolu = ""
            XtraMessageBox.Show("Fatura Yükleme Hatası." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Filters JALVIRO.BASLIK into konrtoledilendata, runs hatakontrol, and binds the result to
    ''' GridControl1. The lines grid stays unbound until a header row is chosen.
    ''' </summary>
    Public Sub Faturaaramayukle(ByVal query As String)
        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()

        Try
            ' An empty query selects every row. CopyToDataTable throws when the selection is
            ' empty, and an invalid filter expression also throws; both land in the catch below as
            ' "no records found". The grid shows this copy, not JALVIRO.BASLIK itself.
            konrtoledilendata = JALVIRO.BASLIK.Select(query).CopyToDataTable

            Try
                ' A hatakontrol failure is reported but does not stop the grid from being bound.
                hatakontrol()
            Catch ex As Exception
                XtraMessageBox.Show("Hata Kontrol " & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            GridControl1.DataSource = Nothing
            GridControl2.DataSource = Nothing
            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            hataformuAc()
        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try


    End Sub
    Private Sub BarLargeButtonItem7_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub

    ''' <summary>
    ''' Requires a file that was read and at least one visible row. It then clears the filter and
    ''' shows jalvirofaturabulform modally. Loading continues only if jalvirofaturaaramatamam is
    ''' True after the dialog closes.
    ''' </summary>
    Public Sub arabul()

        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        jalvirofaturabulquery = ""

        jalvirofaturabulform.ShowDialog()
        If jalvirofaturaaramatamam = False Then
            Exit Sub
        End If

        ' yuklemeiptal is cleared first so the loops that check it do not stop on a leftover
        ' cancel request. yer is assigned before progresAc, so it already holds this value when
        ' the progress form is opened.
        yuklemeiptal = False
        progresformu.yer = "jalvirofaturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Unlike arabul, this leaves jalvirofaturabulquery as it is and shows no dialog.
    ''' </summary>
    Private Sub yenilebuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "jalvirofaturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Runs the same steps as yenilebuton_ItemClick for the menu entry; only its warning text
    ''' differs.
    ''' </summary>
    Private Sub yenilemenu_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilemenu.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "jalvirofaturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Editing NO copies the new value into BNO on the grid row, and into NO and BNO of the
    ''' faturafis row with the same ID. faturayukle reads NO for both fields, so the edit survives a
    ''' rebuild of JALVIRO.BASLIK. Grid edits themselves go to konrtoledilendata, the table the grid
    ''' is bound to.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging

        If e.Column.FieldName = "SEC" Then
            ' The pending SEC value is written to the focused cell straight away instead of
            ' waiting for the editor to close.
            GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
        End If
        If e.Column.FieldName = "NO" Then
            GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "BNO", e.Value)
        End If

        Dim foundrowsbaslik() As DataRow

        If e.Column.FieldName = "NO" Then
            ' The ID is quoted in the filter because Columns.Add with only a name creates string
            ' columns, so every faturafis value is text.
            foundrowsbaslik = faturafis.Select("ID = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID") & "'")

            For Each drw As DataRow In foundrowsbaslik
                drw("NO") = e.Value
                drw("BNO") = e.Value
            Next
        End If
        JALVIRO.BASLIK.AcceptChanges()
    End Sub

    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        If e.HitInfo.InRow Then
            ' The menu opens only for clicks on a data row, at the click point converted to screen
            ' coordinates.
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Any header row with non-empty HATA is drawn with red text in every cell.
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If

    End Sub

    Private Sub GridView2_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        ' Line rows follow the same rule: red text when HATA is non-empty.
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' Both a click and a selection change rebuild the lines grid for the focused row.
        faturasatiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        faturasatiryukle()
    End Sub
    ''' <summary>
    ''' Rebuilds JALVIRO.SATIR for the focused header row. Every faturasatir row whose FATREF equals
    ''' that row's REF is copied, item lines and discount rows alike.
    ''' </summary>
    Public Sub faturasatiryukle()
        Try
            JALVIRO.SATIR.Clear()
            JALVIRO.SATIR.Rows.Clear()
            Dim bs As DataRow
            Dim foundrowsbaslik() As DataRow
            foundrowsbaslik = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF") & "'")
            For Each drw As DataRow In foundrowsbaslik
                bs = JALVIRO.SATIR.NewRow()

                bs("HATA") = drw("HATA").ToString
                bs("ID") = drw("ID").ToString
                ' REF here takes the line's own ID, not the invoice reference.
                bs("REF") = drw("ID").ToString
                bs("TUR") = drw("TUR").ToString
                ' URUNKODU, URUNADI, MIKTAR, BIRIM, BIRIMFIYAT, KDV and FIYAT are not declared in
                ' advance. If no line in the file carried one of them, that column does not exist,
                ' the indexer throws, and the catch below shows its message.
                bs("KODU") = drw("URUNKODU").ToString
                bs("ACK") = drw("URUNADI").ToString
                bs("ACK2") = ""
                bs("MIKTAR") = drw("MIKTAR").ToString
                bs("BIRIM") = drw("BIRIM").ToString
                bs("BFIYAT") = drw("BIRIMFIYAT").ToString
                bs("YUZDE") = drw("ORAN").ToString
                bs("KDVORAN") = drw("KDV").ToString
                ' Item lines (TUR 0) take their amount from FIYAT and discount rows (TUR 2) from
                ' TUTAR; any other TUR leaves TUTAR unset.
                If drw("TUR").ToString = "0" Then
                    bs("TUTAR") = drw("FIYAT").ToString
                End If
                If drw("TUR").ToString = "2" Then
                    bs("TUTAR") = drw("TUTAR").ToString
                End If
                ' KDVTUTAR and AMBAR get fixed values instead of values read from the file.
                bs("KDVTUTAR") = "0"
                bs("AMBAR") = ""
                JALVIRO.SATIR.Rows.Add(bs)
            Next
            ' Rebinding after every rebuild makes GridControl2 show only the lines of the newly
            ' focused invoice.
            GridControl2.DataSource = JALVIRO.SATIR
        Catch
            XtraMessageBox.Show("Fatura Yüklemede Hata Oluştu..." & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

End Class
