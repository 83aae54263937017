' Reads a current-account voucher XML file into two loose DataTables, copies the headers whose
' BOStatusvalue is 1 into the FATURA dataset, checks their lines against SQL Server lookups, and
' shows the result in two DevExpress grids. carifisxmloku fills carifisdata with headers and
' carifissatirdata with lines, then calls carifisyukle. carifisyukle fills FATURA.CARIFIS and
' hands it to carifisaramayukle, which copies it to konrtoledilendata, runs hatakontrol and binds
' GridControl1. Selecting a header makes satiryukle rebuild the line grid from carifissatirdata,
' matched by reference. Long steps report through the shared progress form and stop once
' yuklemeiptal is set, and arabul narrows the load through carifisbulquery.
Imports System.Xml
Imports DevExpress.XtraEditors

Partial Public Class jgcarifisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes the caption on the shared progress form; the other progres helpers below likewise act
    ''' directly on progresformu.
    ''' </summary>
    Public Sub progresTex(ByRef tex As String)
        progresformu.Progrestex.Text = tex
    End Sub

    ''' <summary>
    ''' Sets the bar's upper bound, which callers set before stepping with progresValue, for example
    ''' 2 for the two XML passes in carifisxmloku.
    ''' </summary>
    Public Sub progresMax(ByRef Deger As Integer)
        progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub

    Public Sub progresValue(ByRef deger As Integer)
        progresformu.ProgressBarControl1.Position = deger
    End Sub

    ''' <summary>
    ''' Blanks the yer step name, the caption and the bar position before closing, so the next
    ''' opening starts from a clean state.
    ''' </summary>
    Public Sub progresKapat()
        progresformu.yer = ""
        Dim etex As String = ""
        progresTex(etex)
        Dim eDeger As Integer = 0
        progresValue(eDeger)
        progresformu.Close()
    End Sub
    ''' <summary>
    ''' Runs the step named by the string sent back from the progress form. "iptal" only raises
    ''' yuklemeiptal, which the loops below check after DoEvents, so a cancel takes effect at the
    ''' next check rather than at once. Unmatched values do nothing.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        If value = "carifisokubasla" Then carifisxmloku()
        If value = "carifisyukle" Then carifisyukle()
        If value = "xmlyap" Then logoxmlkaydet()
        If value = "iptal" Then yuklemeiptal = True
    End Sub
    Public Sub carifisxmloku()
        ' The fixed columns are recreated first so the filters and column reads below and in
        ' carifisyukle find them even when the XML lacks that attribute; any other attribute adds
        ' its own column while reading.
        carifisdata.Columns.Clear()
        carifisdata.Columns.Add("ID")
        carifisdata.Columns.Add("HATA")
        carifisdata.Columns.Add("Internal_Referencevalue")
        carifisdata.Columns.Add("VTCodevalue")
        carifisdata.Columns.Add("SlipNovalue")
        carifisdata.Columns.Add("SlipDatevalue")
        carifisdata.Columns.Add("TotalDebitvalue")
        carifisdata.Columns.Add("TotalCreditvalue")
        carifisdata.Columns.Add("Footnotevalue")
        carifisdata.Columns.Add("Divisionvalue")

        carifissatirdata.Columns.Clear()
        carifissatirdata.Columns.Add("ID")
        carifissatirdata.Columns.Add("UNVAN")
        carifissatirdata.Columns.Add("BNKHSPKOD")
        carifissatirdata.Columns.Add("HATA")
        carifissatirdata.Columns.Add("Internal_Referencevalue")
        carifissatirdata.Columns.Add("ARPRefCode")
        carifissatirdata.Columns.Add("CrossBankAccRefCode")
        carifissatirdata.Columns.Add("Amountvalue")
        carifissatirdata.Columns.Add("SalePersonRefCode")
        carifissatirdata.Columns.Add("CrossBankAccRefBankRef.Code")
        carifissatirdata.Columns.Add("BOStatusvalue")

        carifisdata.Rows.Clear()
        carifissatirdata.Rows.Clear()
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing
        Dim row As DataRow
        Dim sayac As Integer = 0
        Dim satirsayac As Integer = 0

        ' With the search filter cleared, the carifisyukle call at the end loads every header
        ' whose status is 1.
        carifisbulquery = ""

        Dim etex As String = "Okunuyor..."
        progresTex(etex)
        ' Two steps are reported: 1 after the header pass and 2 after the line pass.
        Dim eDeger As Integer = 2
        progresMax(eDeger)
        Application.DoEvents()

        Try
            Dim xmlDoc As New XmlDocument
            xmlDoc.Load(carifisxmlyolu)
            ' Each header becomes one row numbered from 1. Its columns come from its direct child
            ' elements, named as element name plus attribute name, so a child SlipDate with
            ' attribute value lands in SlipDatevalue. Elements below the direct children, such as
            ' the FIBOTransaction lines, are not read in this pass.
            For Each CARIFIS As XmlElement In xmlDoc.SelectNodes("//FIBOVoucherHeader")
                sayac += 1
                row = carifisdata.NewRow
                row("ID") = sayac
                carifisdata.Rows.Add(row)
                For i As Integer = 0 To CARIFIS.ChildNodes.Count - 1
                    If CARIFIS.ChildNodes.Item(i).NodeType = XmlNodeType.Element Then
                        For Each attrval As XmlAttribute In CARIFIS.ChildNodes.Item(i).Attributes
                            If Not carifisdata.Columns.Contains(CARIFIS.ChildNodes.Item(i).Name & attrval.Name) Then carifisdata.Columns.Add(CARIFIS.ChildNodes.Item(i).Name & attrval.Name)
                            If CARIFIS.ChildNodes.Item(i).Name & attrval.Name = "SlipDatevalue" Then
                                ' Only the slip date is converted, through
                                ' jaguartarihinidatedonustur from a whole number; a non-numeric
                                ' value makes CLng throw, and the read then ends in the outer
                                ' Catch. Every other value is stored trimmed.
                                carifisdata.Rows(carifisdata.Rows.Count - 1)(CARIFIS.ChildNodes.Item(i).Name & attrval.Name) = jaguartarihinidatedonustur(CLng(attrval.Value))
                            Else
                                carifisdata.Rows(carifisdata.Rows.Count - 1)(CARIFIS.ChildNodes.Item(i).Name & attrval.Name) = Trim(attrval.Value)
                            End If
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            eDeger = 1
            progresValue(eDeger)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' The descendant path gathers the lines of all headers into one table. A line keeps
            ' its link to a header only through SourceSlipRefvalue, which satiryukle and
            ' hatakontrol match against the header reference.
            For Each Transactions As XmlElement In xmlDoc.SelectNodes("//FIBOVoucherHeader//Transactions//FIBOTransaction")
                satirsayac += 1
                row = carifissatirdata.NewRow
                row("ID") = satirsayac
                carifissatirdata.Rows.Add(row)
                For i As Integer = 0 To Transactions.ChildNodes.Count - 1
                    If Transactions.ChildNodes.Item(i).NodeType = XmlNodeType.Element Then
                        For Each attrval As XmlAttribute In Transactions.ChildNodes.Item(i).Attributes
                            If Not carifissatirdata.Columns.Contains(Transactions.ChildNodes.Item(i).Name & attrval.Name) Then carifissatirdata.Columns.Add(Transactions.ChildNodes.Item(i).Name & attrval.Name)
                            ' Line values are stored as trimmed text, with no date conversion.
                            carifissatirdata.Rows(carifissatirdata.Rows.Count - 1)(Transactions.ChildNodes.Item(i).Name & attrval.Name) = Trim(attrval.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            eDeger = 2
            progresValue(eDeger)

            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' Errors escaping carifisyukle are ignored here so they are not reported as XML read
            ' errors.
            Try
                carifisyukle()
            Catch
            End Try
        Catch
            ' Clearing the path makes carifisyukle and arabul refuse to run until a file is read
            ' again.
            carifisxmlyolu = ""
            GridControl1.DataSource = Nothing
            GridControl2.DataSource = Nothing
            progresKapat()
            XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Searches bankalist for the first row whose jkod equals the key and returns its lkod. No
    ''' match, or an error after its message box, yields "", which hatakontrol treats as a missing
    ''' bank mapping.
    ''' </summary>
    Public Function bankakodubul(jkodu As String) As String
        Dim rcrkod As String = ""
        Try
            For i As Integer = 0 To bankalist.Rows.Count - 1
                If bankalist.Rows(i).Item("jkod") = jkodu Then
                    rcrkod = bankalist.Rows(i).Item("lkod")
                    Return rcrkod
                End If
            Next
        Catch
            XtraMessageBox.Show("Banka Kodu Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return ""
    End Function
    Public Sub carifisyukle()
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fiş Dosyası Seçiniz..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim etex As String = "Yükleniyor..."
        progresTex(etex)
        Try
            ayaryukle()
            ' The previously loaded headers and lines are cleared and the grids unbound before
            ' refilling, so nothing from an earlier load is kept.
            FATURA.CARIFIS.Clear()
            FATURA.CARIFIS.Rows.Clear()
            GridControl1.DataSource = Nothing
            FATURA.CARIFISSATIR.Clear()
            FATURA.CARIFISSATIR.Rows.Clear()
            GridControl2.DataSource = Nothing
            Dim row As DataRow
            Dim sayac As Integer = 0
            ' carifisbulquery is either empty or, after arabul, an IN condition. With refs 5 and 9
            ' the filter becomes "BOStatusvalue = '1' AND Internal_Referencevalue IN(5,9)". The
            ' bar's maximum is the match count, and its position is the 1-based row number.
            Dim bulrr() As DataRow = carifisdata.Select("BOStatusvalue = '1'" & carifisbulquery)
            Dim eDeger As Integer = bulrr.Count
            progresMax(eDeger)
            For Each rr As DataRow In bulrr
                Application.DoEvents()
                sayac += 1
                progresValue(sayac)
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()
                ' Maps the XML-named columns onto CARIFIS. SEC starts as "0" and HATA starts
                ' blank, to be set later by hatakontrol.
                row = FATURA.CARIFIS.NewRow
                row("ID") = rr("ID").ToString
                row("SEC") = "0"
                row("HATA") = ""
                row("REF") = rr("Internal_Referencevalue").ToString
                row("TIP") = rr("VTCodevalue").ToString
                row("FISNO") = rr("SlipNovalue").ToString
                row("TARIH") = rr("SlipDatevalue").ToString
                row("BORC") = rr("TotalDebitvalue").ToString
                row("ALACAK") = rr("TotalCreditvalue").ToString
                row("GENACK") = rr("Footnotevalue").ToString
                row("ISYERI") = rr("Divisionvalue").ToString
                FATURA.CARIFIS.Rows.Add(row)
            Next

            Try
                carifisaramayukle("") ' CARIFIS already holds only the rows carifisbulquery matched.
            Catch
            End Try
        Catch
            carifisxmlyolu = ""
            progresKapat()
            XtraMessageBox.Show("Xml Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' query is a DataTable.Select filter, and an empty one selects every CARIFIS row.
    ''' CopyToDataTable builds a new table and throws when nothing matches, which shows the
    ''' no-records message. Edits made to konrtoledilendata do not reach FATURA.CARIFIS.
    ''' </summary>
    Public Sub carifisaramayukle(query As String)
        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()
        Try
            konrtoledilendata = FATURA.CARIFIS.Select(query).CopyToDataTable
            Try
                ' The checks run before binding so the grid shows the HATA flags. Errors inside
                ' them are ignored, and the rows are shown anyway.
                hatakontrol()
            Catch
            End Try
            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            hataformuac()

        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Both a row click and a selection change rebuild the line grid for the focused header.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        satiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        satiryukle()
    End Sub
    ''' <summary>
    ''' Rebuilds CARIFISSATIR from the lines whose SourceSlipRefvalue equals the focused header's
    ''' REF, with single quotes doubled so they cannot end the filter string. UNVAN, HATA and
    ''' BNKHSPKOD are read from carifissatirdata, so they hold values only after hatakontrol has run
    ''' for that header.
    ''' </summary>
    Public Sub satiryukle()
        FATURA.CARIFISSATIR.Clear()
        FATURA.CARIFISSATIR.Rows.Clear()
        Dim row As DataRow
        Dim bulrr() As DataRow = carifissatirdata.Select("BOStatusvalue = '1' AND SourceSlipRefvalue='" & Convert.ToString(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF")).Replace("'", "''") & "'")
        For Each rr As DataRow In bulrr
            row = FATURA.CARIFISSATIR.NewRow
            row("ID") = rr("ID").ToString
            row("HATA") = rr("HATA").ToString
            row("REF") = rr("Internal_Referencevalue").ToString
            row("CRKOD") = rr("ARPRefCode").ToString
            row("UNVAN") = rr("UNVAN").ToString
            ' Shows the XML bank code and account code joined by a space, which is the same key
            ' hatakontrol passes to bankakodubul.
            row("JBNKHSPKOD") = Trim(rr("CrossBankAccRefBankRef.Code").ToString & " " & rr("CrossBankAccRefCode").ToString)
            row("BNKHSPKOD") = rr("BNKHSPKOD").ToString
            ' A Signvalue of 1 puts the amount under ALACAK, and any other value puts it under
            ' BORC; TUTAR carries it either way. For example, sign 0 and amount 150 give BORC 150,
            ' a blank ALACAK and TUTAR 150.
            If rr("Signvalue").ToString = "1" Then
                row("ALACAK") = rr("Amountvalue").ToString
            Else
                row("BORC") = rr("Amountvalue").ToString
            End If
            row("TUTAR") = rr("Amountvalue").ToString
            row("MAKBUZNO") = ""
            row("SATEL") = rr("SalePersonRefCode").ToString
            FATURA.CARIFISSATIR.Rows.Add(row)
        Next
        GridControl2.DataSource = FATURA.CARIFISSATIR
    End Sub
    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Refuses to search before a file has been read or while the header grid is empty.
    ''' </summary>
    Public Sub arabul()
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        carifisbulquery = ""
        jgcarifisbulform.ShowDialog()
        ' The search continues only when the dialog leaves carifisaramatamam set; otherwise
        ' nothing changes.
        If carifisaramatamam = False Then Exit Sub
        Dim sayac As String = ""
        Try
            ' The search runs on the line table using the condition held in carifisbulquery after
            ' the dialog, and it collects each matching line's SourceSlipRefvalue, so headers are
            ' found through their lines.
            Dim bulrr() As DataRow = carifissatirdata.Select("BOStatusvalue = '1'" & carifisbulquery)
            For Each rr As DataRow In bulrr
                sayac = sayac & "," & rr("SourceSlipRefvalue").ToString
            Next
            If sayac = "" Then
                XtraMessageBox.Show("Kayıt Bulunamadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Mid drops the leading comma. Refs 5, 9 and 9 give ",5,9,9" and then " AND
            ' Internal_Referencevalue IN(5,9,9)"; a repeated ref does not change the result of IN.
            ' The refs are inserted without quotes.
            carifisbulquery = " AND Internal_Referencevalue IN(" & Mid(sayac, 2, Len(sayac)) & ")"
        Catch
            XtraMessageBox.Show("Kayıt Bulunamadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        ' Clears any earlier cancel, then opens the progress form with yer set to "carifisyukle",
        ' the step name that progresgeidonusu_ProgressGeridonus runs.
        yuklemeiptal = False
        progresformu.yer = "carifisyukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' For each header in konrtoledilendata, checks its lines from carifissatirdata against SQL
    ''' Server using the shared sqlservermodul command and reader. Any failed check sets HATA to "1"
    ''' on both the line and its header, and UNVAN and BNKHSPKOD are written onto the lines along
    ''' the way. Hatakaydet is called with True once before the loop and with False for each problem
    ''' found.
    ''' </summary>
    Public Sub hatakontrol()
        Hatakaydet(True, CarifisHatayeri.CARIHATA, "")
        Dim etex As String = "Kontrol Ediliyor..."
        progresTex(etex)
        Dim eDeger As Integer = konrtoledilendata.Rows.Count
        progresMax(eDeger)
        For i As Integer = 0 To konrtoledilendata.Rows.Count - 1
            Application.DoEvents()
            progresValue(i)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' A header's flag is cleared once, before its lines, so one failing line leaves the
            ' header marked; a header with no matching lines stays unflagged.
            Dim bulkar() As DataRow = carifissatirdata.Select("BOStatusvalue = '1' AND SourceSlipRefvalue='" & konrtoledilendata.Rows(i)("REF") & "'")
            konrtoledilendata.Rows(i)("HATA") = ""
            For Each satirrow As DataRow In bulkar
                satirrow("HATA") = ""
                Try
                    ' Each lookup reuses the shared command: it resets the connection, clears the
                    ' parameters, binds the value, reads once and closes the reader on both paths
                    ' so the next ExecuteReader can open. The account must exist in the firm's
                    ' CLCARD table with a card type other than '22', and its DEFINITION_ becomes
                    ' UNVAN.
                    sqlservermodul.cmd.Connection = sqlservermodul.con
                    sqlservermodul.cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sqlservermodul.sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@kod"
                    sqlservermodul.cmd.Parameters.Clear()
                    sqlservermodul.cmd.Parameters.AddWithValue("@kod", satirrow("ARPRefCode").ToString)
                    sqlservermodul.rs = sqlservermodul.cmd.ExecuteReader
                    sqlservermodul.rs.Read()
                    If sqlservermodul.rs.HasRows Then
                        satirrow("UNVAN") = sqlservermodul.rs("DEFINITION_").ToString
                    Else
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        satirrow("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.CARIHATA, "<1>" & satirrow("ARPRefCode").ToString & "<1>" & satirrow("ARPRefCode").ToString & " Kodlu Cari Bulunamadı")
                    End If
                    sqlservermodul.rs.Close()
                Catch
                    konrtoledilendata.Rows(i)("HATA") = "1"
                    satirrow("HATA") = "1"
                    Hatakaydet(False, CarifisHatayeri.CARIHATA, "<1><1>" & Err.Description)
                    sqlservermodul.rs.Close()
                End Try

                ' The division check needs fisisyeriflag "1" and a non-empty ISYERI. It depends
                ' only on the header yet runs for each line, so a missing division is recorded
                ' once per line of that header. The empty Then branch is the case where the
                ' division exists.
                If fisisyeriflag = "1" And konrtoledilendata.Rows(i)("ISYERI") <> "" Then
                    Try
                        sqlservermodul.cmd.Connection = sqlservermodul.con
                        sqlservermodul.cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & sqlservermodul.Rstfirma & "' AND NR=@nr"
                        sqlservermodul.cmd.Parameters.Clear()
                        sqlservermodul.cmd.Parameters.AddWithValue("@nr", konrtoledilendata.Rows(i)("ISYERI").ToString)
                        sqlservermodul.rs = sqlservermodul.cmd.ExecuteReader
                        sqlservermodul.rs.Read()
                        If sqlservermodul.rs.HasRows Then
                        Else
                            konrtoledilendata.Rows(i)("HATA") = "1"
                            satirrow("HATA") = "1"
                            Hatakaydet(False, CarifisHatayeri.ISYERI, "<1>" & konrtoledilendata.Rows(i)("ISYERI") & "<1>" & konrtoledilendata.Rows(i)("ISYERI") & " Nolu İşyeri Bulunamadı")
                        End If
                        sqlservermodul.rs.Close()
                    Catch
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        satirrow("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.ISYERI, "<1><1>" & Err.Description)
                        sqlservermodul.rs.Close()
                    End Try
                End If
                ' A salesperson is checked only when the line names one.
                If satirrow("SalePersonRefCode").ToString <> "" Then
                    Try
                        sqlservermodul.cmd.Connection = sqlservermodul.con
                        sqlservermodul.cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE=@satel"
                        sqlservermodul.cmd.Parameters.Clear()
                        sqlservermodul.cmd.Parameters.AddWithValue("@satel", satirrow("SalePersonRefCode").ToString)
                        sqlservermodul.rs = sqlservermodul.cmd.ExecuteReader
                        sqlservermodul.rs.Read()
                        If sqlservermodul.rs.HasRows Then
                        Else
                            satirrow("HATA") = "1"
                            konrtoledilendata.Rows(i)("HATA") = "1"
                            Hatakaydet(False, CarifisHatayeri.SATEL, "<1>" & satirrow("SalePersonRefCode") & "<1>" & satirrow("SalePersonRefCode").ToString & " Kodlu Satış Elemanı Bulunamadı")
                        End If
                        sqlservermodul.rs.Close()
                    Catch
                        satirrow("HATA") = "1"
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.SATEL, "<1><1>" & Err.Description)
                        sqlservermodul.rs.Close()
                    End Try
                End If
                ' The bank key is the bank code and the account code joined by a space and
                ' trimmed: "0012" and "345" give "0012 345", and an account alone gives "345". A
                ' line with neither is not checked.
                If Trim(satirrow("CrossBankAccRefBankRef.Code").ToString & " " & satirrow("CrossBankAccRefCode").ToString) <> "" Then
                    satirrow.Item("BNKHSPKOD") = bankakodubul(Trim(satirrow("CrossBankAccRefBankRef.Code").ToString & " " & satirrow("CrossBankAccRefCode").ToString))
                    If satirrow("BNKHSPKOD") = "" Then
                        satirrow("HATA") = "1"
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.BANKA, "<1>" & Trim(satirrow("CrossBankAccRefBankRef.Code").ToString & " " & satirrow("CrossBankAccRefCode").ToString) & "<1>" & Trim(satirrow("CrossBankAccRefBankRef.Code").ToString & " " & satirrow("CrossBankAccRefCode").ToString) & " J-guar Banka Hesap No Eşleştirmesi Bulunamadı")
                    End If
                End If
            Next

        Next
        ' Commits the HATA edits so the rows bound to the grid carry no pending changes.
        konrtoledilendata.AcceptChanges()
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the selected header rows from the grid's source,
    ''' konrtoledilendata; carifisdata, FATURA.CARIFIS and the line tables keep them.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim cevap As DialogResult = XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If cevap = Windows.Forms.DialogResult.Yes Then
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    ''' <summary>
    ''' Opens on demand the same error form that carifisaramayukle opens after the checks.
    ''' </summary>
    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuac()
    End Sub
End Class
