' Exports the invoices selected in the grid to an XML file, loads export settings from a
' per-company settings file, and opens the parameter, progress and error forms from toolbar
' buttons. logoxmlkaydet walks GridView1 and writes one INVOICE per row whose SEC cell is "1".
' Each invoice holds one DISPATCH built from the same row and TRANSACTION lines drawn from the
' faturasatir table by the row's REF. Fields written from a setting or from the row depend on
' form-level values that faturaayaroku fills, so it must run before the export. The export checks
' the shared yuklemeiptal flag on each selected row, and the load button clears that flag before
' opening the progress form.
Imports DevExpress.XtraEditors
Imports System.Text
Imports System.Xml

Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    Sub logoxmlkaydet()
        Dim xmlwriter As XmlTextWriter = Nothing
        Try
            ' The file at xmladi is written in the system's default code page, and
            ' WriteStartDocument(True) marks the declaration standalone="yes". Indentation is set
            ' before any element is written, so it applies to the whole document.
            xmlwriter = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            xmlwriter.WriteStartDocument(True)
            xmlwriter.Formatting = Formatting.Indented
            xmlwriter.Indentation = 2
            ' Each code is wrapped in dashes so a match must be whole: for TUR 1 the search is
            ' "-1-", which is absent from "-10-" and "-14-", so only the purchase list matches.
            ' The two lists share no code, so at most one root element is opened.
            Dim TurSal As String = "-2-3-7-8-9-10-14-"
            Dim TurAlm As String = "-1-4-5-6-13-26-"
            ' The root element is chosen from the first grid row only, so every exported row is
            ' written under it whatever its own TUR is.
            If TurSal.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then
                xmlwriter.WriteStartElement("SALES_INVOICES")
            End If
            If TurAlm.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then
                xmlwriter.WriteStartElement("PURCHASE_INVOICES")
            End If

            progresTex("Xml Dosyası Hazırlanıyor...")
            ' The maximum is the last row index, the same range the loop index covers; the bar
            ' only moves on selected rows.
            progresMax(GridView1.DataRowCount - 1)
            For i As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.GetRowCellValue(i, "SEC").ToString = "1" Then
                    ' DoEvents lets the form handle clicks during the loop, which is how
                    ' yuklemeiptal can become True before the next check.
                    System.Windows.Forms.Application.DoEvents()
                    progresValue(i)
                    ' A cancel closes the writer and the progress form and leaves without the
                    ' success message.
                    If yuklemeiptal = True Then
                        xmlwriter.Close()
                        progresKapat()
                        Exit Sub
                    End If
                    'bir satır kayıt ekle

                    xmlwriter.WriteStartElement("INVOICE")
                    xmlwriter.WriteAttributeString("DBOP", "INS")
                    xmlwriter.WriteElementString("TYPE", GridView1.GetRowCellValue(i, "TUR").ToString)
                    xmlwriter.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "NO").ToString)

                    ' With fattakip "1" the invoice number itself becomes the tracking number;
                    ' otherwise the fixed DokizNo setting is used, and only if it is not empty.
                    ' The dispatch block repeats this choice.
                    If fattakip = "1" Then
                        xmlwriter.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(i, "NO").ToString)
                    Else
                        If Fatdokizno <> "" Then
                            xmlwriter.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If

                    End If
                    ' DATE and TIME both come from the TARIH cell; DOC_DATE comes from BNOTARIH.
                    xmlwriter.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(i, "TARIH").ToString))
                    xmlwriter.WriteElementString("DOC_DATE", tarihduzelt(GridView1.GetRowCellValue(i, "BNOTARIH").ToString))
                    xmlwriter.WriteElementString("TIME", saathesaplama(GridView1.GetRowCellValue(i, "TARIH").ToString))
                    If Fatozkod <> "" Then
                        xmlwriter.WriteElementString("AUXIL_CODE", Fatozkod)
                    End If

                    If FatyetKod <> "" Then
                        xmlwriter.WriteElementString("AUTH_CODE", FatyetKod)
                    End If
                    If GridView1.GetRowCellValue(i, "BNO").ToString <> "" Then
                        xmlwriter.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(i, "BNO").ToString)
                    End If

                    xmlwriter.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(i, "CRKOD").ToString)

                    If GridView1.GetRowCellValue(i, "SEVKCARINO").ToString <> "" Then
                        xmlwriter.WriteElementString("ARP_CODE_SHPM", GridView1.GetRowCellValue(i, "SEVKCARINO").ToString)
                    End If

                    If GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString <> "" Then
                        xmlwriter.WriteElementString("SHIPLOC_CODE", GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString)
                    End If

                    ' With ambarflag "1" the warehouse comes from the row's AMBAR cell; otherwise
                    ' the Ambar setting applies to every invoice. In both cases the same value
                    ' fills the warehouse and its cost group.
                    If ambarflag = "1" Then

                        If GridView1.GetRowCellValue(i, "AMBAR").ToString <> "" Then
                            xmlwriter.WriteElementString("SOURCE_WH", GridView1.GetRowCellValue(i, "AMBAR").ToString)
                            xmlwriter.WriteElementString("SOURCE_COST_GRP", GridView1.GetRowCellValue(i, "AMBAR").ToString)
                        End If
                    Else
                        If Fatambar <> "" Then
                            xmlwriter.WriteElementString("SOURCE_WH", Fatambar)
                            xmlwriter.WriteElementString("SOURCE_COST_GRP", Fatambar)
                        End If
                    End If
                    ' postvalue is "246" unless the settings file supplies PostFlag.
                    xmlwriter.WriteElementString("POST_FLAGS", postvalue)
                    ' The rate and total fields are always written as zero, whatever the row
                    ' holds; only the TRANSACTION lines carry quantities and prices.
                    xmlwriter.WriteElementString("VAT_RATE", "0")
                    xmlwriter.WriteElementString("ADD_DISCOUNTS", "0")
                    xmlwriter.WriteElementString("TOTAL_DISCOUNTS", "0")
                    xmlwriter.WriteElementString("TOTAL_DISCOUNTED", "0")
                    xmlwriter.WriteElementString("TOTAL_VAT", "0")
                    xmlwriter.WriteElementString("TOTAL_GROSS", "0")
                    xmlwriter.WriteElementString("TOTAL_NET", "0")
                    ' VB's And does not short-circuit, so the ODPLN cell is read even when
                    ' odmplnflag is off. The same holds for the trading group, salesman and
                    ' e-invoice checks below.
                    If odmplnflag = "1" And GridView1.GetRowCellValue(i, "ODPLN").ToString <> "" Then
                        xmlwriter.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(i, "ODPLN").ToString)
                    End If
                    ' The division follows the warehouse pattern: from the row's ISYERI cell when
                    ' isyeriflag is "1", else from the Isyeri setting.
                    If isyeriflag = "1" Then
                        If GridView1.GetRowCellValue(i, "ISYERI").ToString <> "" Then
                            xmlwriter.WriteElementString("DIVISION", GridView1.GetRowCellValue(i, "ISYERI").ToString)
                        End If

                    Else
                        If Fatisyeri <> "" Then
                            xmlwriter.WriteElementString("DIVISION", Fatisyeri)
                        End If
                    End If
                    xmlwriter.WriteElementString("CREATED_BY", "1")
                    Dim xrowar() As System.Data.DataRow
                    ' These values are converted to text implicitly; unlike the dispatch's
                    ' DATE_CREATED, this date is not passed through tarihduzelt.
                    xmlwriter.WriteElementString("DATE_CREATED", Now.Date.Date)
                    xmlwriter.WriteElementString("HOUR_CREATED", Hour(Now))
                    xmlwriter.WriteElementString("MIN_CREATED", Minute(Now))
                    xmlwriter.WriteElementString("SEC_CREATED", Second(Now))
                    xmlwriter.WriteElementString("CURRSEL_TOTALS", "1")
                    If ticislmflag = "1" And GridView1.GetRowCellValue(i, "TICISLGRP").ToString <> "" Then
                        xmlwriter.WriteElementString("TRADING_GRP", GridView1.GetRowCellValue(i, "TICISLGRP").ToString)
                    End If
                    If satelflag = "1" And GridView1.GetRowCellValue(i, "SATICI").ToString <> "" Then
                        xmlwriter.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(i, "SATICI").ToString)
                    End If

                    ' Each invoice gets exactly one dispatch, built from the same grid row: its
                    ' NUMBER comes from IRSNO, and INVOICE_NUMBER links it back to the invoice NO.
                    xmlwriter.WriteStartElement("DISPATCHES")
                    xmlwriter.WriteStartElement("DISPATCH")

                    xmlwriter.WriteElementString("TYPE", GridView1.GetRowCellValue(i, "TUR").ToString)
                    xmlwriter.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "IRSNO").ToString)
                    If fattakip = "1" Then
                        xmlwriter.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(i, "NO").ToString)
                    Else
                        If Fatdokizno <> "" Then
                            xmlwriter.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If
                    End If

                    xmlwriter.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(i, "TARIH").ToString))
                    xmlwriter.WriteElementString("TIME", saathesaplama(GridView1.GetRowCellValue(i, "TARIH").ToString))
                    ' Unlike the invoice level, AUXIL_CODE is written here even when Fatozkod is
                    ' empty.
                    xmlwriter.WriteElementString("AUXIL_CODE", Fatozkod)
                    xmlwriter.WriteElementString("INVOICE_NUMBER", GridView1.GetRowCellValue(i, "NO").ToString)
                    xmlwriter.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(i, "CRKOD").ToString)
                    xmlwriter.WriteElementString("INVOICED", "0")
                    xmlwriter.WriteElementString("TOTAL_EXPENSES", "0")
                    xmlwriter.WriteElementString("TOTAL_VAT", "0")
                    xmlwriter.WriteElementString("TOTAL_NET", "0")
                    If odmplnflag = "1" And GridView1.GetRowCellValue(i, "ODPLN").ToString <> "" Then
                        xmlwriter.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(i, "ODPLN").ToString)
                    End If

                    xmlwriter.WriteElementString("CREATED_BY", "1")
                    xmlwriter.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    xmlwriter.WriteElementString("HOUR_CREATED", Hour(Now))
                    xmlwriter.WriteElementString("MIN_CREATED", Minute(Now))
                    xmlwriter.WriteElementString("SEC_CREATED", Second(Now))
                    xmlwriter.WriteElementString("ORIG_NUMBER", GridView1.GetRowCellValue(i, "IRSNO").ToString)
                    If satelflag = "1" And GridView1.GetRowCellValue(i, "SATICI").ToString <> "" Then
                        xmlwriter.WriteElementString("SALESMANCODE", GridView1.GetRowCellValue(i, "SATICI").ToString)
                    End If
                    ' The first call closes DISPATCH and the second closes DISPATCHES, so
                    ' TRANSACTIONS is a sibling of DISPATCHES inside INVOICE.
                    xmlwriter.WriteEndElement()
                    xmlwriter.WriteEndElement()

                    xmlwriter.WriteStartElement("TRANSACTIONS")

                    ' Only lines with BOStatusvalue '1' that belong to this row's REF are taken.
                    ' If none match, an empty TRANSACTIONS element is still written.
                    xrowar = faturasatir.Select("BOStatusvalue='1' AND InvoiceRefvalue = '" & GridView1.GetRowCellValue(i, "REF").ToString & "'")
                    For Each x As DataRow In xrowar
                        xmlwriter.WriteStartElement("TRANSACTION")
                        ' The line type is remapped: empty becomes 0, 16 becomes 6 and 17 becomes
                        ' 7, and any other value passes through unchanged. For example, a line
                        ' with TransTypevalue 17 is written as TYPE 7 and also gets COMPOSITE 1
                        ' below.
                        If x("TransTypevalue").ToString = "" Then
                            xmlwriter.WriteElementString("TYPE", "0")
                        ElseIf x("TransTypevalue").ToString = "16" Then
                            xmlwriter.WriteElementString("TYPE", "6")
                        ElseIf x("TransTypevalue").ToString = "17" Then
                            xmlwriter.WriteElementString("TYPE", "7")
                        Else
                            xmlwriter.WriteElementString("TYPE", x("TransTypevalue").ToString)
                        End If

                        xmlwriter.WriteElementString("MASTER_CODE", x("Master_ReferenceCode").ToString)
                        If x("DetailCategoryvalue").ToString = "1" Then
                            xmlwriter.WriteElementString("DETAIL_LEVEL", "1")
                        End If

                        If x("DECalcMethodvalue").ToString = "1" Then
                            xmlwriter.WriteElementString("DISCEXP_CALC", "1")
                        End If
                        ' At line level the warehouse comes from the line's own SourceWHRefvalue,
                        ' not from the grid's AMBAR cell, when ambarflag is "1".
                        If ambarflag = "1" Then
                            If x("SourceWHRefvalue").ToString <> "" Then
                                xmlwriter.WriteElementString("SOURCEINDEX", x("SourceWHRefvalue").ToString)
                                xmlwriter.WriteElementString("SOURCECOSTGRP", x("SourceWHRefvalue").ToString)
                            End If

                        Else
                            If Fatambar <> "" Then
                                xmlwriter.WriteElementString("SOURCEINDEX", Fatambar)
                                xmlwriter.WriteElementString("SOURCECOSTGRP", Fatambar)
                            End If

                        End If

                        xmlwriter.WriteElementString("QUANTITY", x("Quantityvalue").ToString)
                        xmlwriter.WriteElementString("PRICE", x("Pricevalue").ToString)
                        xmlwriter.WriteElementString("TOTAL", x("Totalvalue").ToString)
                        xmlwriter.WriteElementString("DISCOUNT_RATE", x("DiscountRatevalue").ToString)
                        ' Distribution, VAT amount, VAT base and net total are fixed at zero, and
                        ' BILLED at 1; only quantity, price, total, discount rate, unit and VAT
                        ' rate come from the line.
                        xmlwriter.WriteElementString("COST_DISTR", "0")
                        xmlwriter.WriteElementString("DISCOUNT_DISTR", "0")
                        xmlwriter.WriteElementString("UNIT_CODE", x("UOMRefCode").ToString)
                        xmlwriter.WriteElementString("VAT_RATE", x("VATRatevalue").ToString)
                        xmlwriter.WriteElementString("VAT_AMOUNT", "0")
                        xmlwriter.WriteElementString("VAT_BASE", "0")
                        xmlwriter.WriteElementString("BILLED", "1")
                        If x("TransTypevalue").ToString = "17" Then
                            xmlwriter.WriteElementString("COMPOSITE", "1")
                        End If
                        xmlwriter.WriteElementString("RET_COST_TYPE", "1")
                        xmlwriter.WriteElementString("TOTAL_NET", "0")
                        ' DETAILS is written as an empty element on every line.
                        xmlwriter.WriteElementString("DETAILS", "")
                        xmlwriter.WriteElementString("EDT_CURR", "1")

                        xmlwriter.WriteEndElement()
                    Next

                    xmlwriter.WriteEndElement()
                    ' OP_STATUS and the e-invoice fields are written after TRANSACTIONS but still
                    ' inside INVOICE, because that element is only closed further down.
                    If GridView1.GetRowCellValue(i, "ISLEM").ToString <> "" Then
                        xmlwriter.WriteElementString("OP_STATUS", GridView1.GetRowCellValue(i, "ISLEM").ToString)
                    End If
                    ' Only EFAT "1" or "2" marks the invoice as an e-invoice, and PROFILE_ID
                    ' repeats that same value. Any other EFAT value writes none of these three
                    ' elements.
                    If GridView1.GetRowCellValue(i, "EFAT").ToString = "1" Or GridView1.GetRowCellValue(i, "EFAT").ToString = "2" Then
                        xmlwriter.WriteElementString("EINVOICE", "1")
                        xmlwriter.WriteElementString("EDURATION_TYPE", "0")
                        xmlwriter.WriteElementString("PROFILE_ID", GridView1.GetRowCellValue(i, "EFAT").ToString)
                    End If

                    xmlwriter.WriteEndElement()


                End If

            Next
            ' This closes the root chosen before the loop. Close then flushes and releases the
            ' file before the success message is shown.
            xmlwriter.WriteEndElement()
            xmlwriter.WriteEndDocument()
            xmlwriter.Close()
            progresKapat()


            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch
            ' Any error during writing closes the writer and the progress form and reports Err.Description.
            If xmlwriter IsNot Nothing Then xmlwriter.Close()
            ' The progress form is closed here too, so a failed export does not leave it open.
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        ' Disposing right after the modal dialog means later uses of jgfaturaparametreform do not
        ' reuse this closed form.
        jgfaturaparametreform.ShowDialog()
        jgfaturaparametreform.Dispose()
        ' faturaparametretamam is read after the dialog closes; the load starts only when it is
        ' True and an XML path is set.
        If faturaparametretamam = True Then
            'xmldosyasi kaydet yolu boş olmamalı
            If faturaxmlyolu = "" Then
                Exit Sub
            End If
            ' The cancel flag is cleared before the progress form opens, so a cancel from an
            ' earlier run cannot stop this one at its first check.
            yuklemeiptal = False
            progresformu.yer = "faturayukle"
            progresAc()
        End If
    End Sub

    ''' <summary>
    ''' Resets the invoice-level defaults, then reads overrides from the settings file for the
    ''' current company. The flags fattakip, lgvarsec, isyeriflag, ambarflag, ticislmflag,
    ''' odmplnflag and satelflag are not reset here, so if the file is missing they keep whatever
    ''' values they already had.
    ''' </summary>
    Sub faturaayaroku()
        postvalue = "246"
        Fatozkod = ""
        FatyetKod = ""
        Fatisyeri = ""
        Fatambar = ""
        Fatdokizno = ""

        ' The settings path is the startup folder plus Rstfirma plus "FatSetting", with no
        ' extension, so each company has its own file.
        If System.IO.File.Exists(Application.StartupPath & "\" & Rstfirma & "FatSetting") Then

            ' These four reads and DokizNo below have no Try, so an exception from ReadINI here
            ' leaves the method. The flag reads that follow fall back to "0" instead.
            postvalue = ReadINI("FatSetting", "PostFlag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Fatozkod = ReadINI("FatSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            FatyetKod = ReadINI("FatSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Try
                fattakip = ReadINI("FatSetting", "Fattakip", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                fattakip = "0"
            End Try
            Try
                lgvarsec = ReadINI("FatSetting", "LgVarSecflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                lgvarsec = "0"
            End Try
            Try
                ' Only the text before the first comma is used, and it is converted to Integer.
                ' For example, "12,x" gives 12, and "007,x" gives "7" because leading zeros are
                ' lost. Non-numeric text throws, and the setting falls back to empty.
                Dim dstsa As Integer = Split(ReadINI("FatSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & "FatSetting"), ",")(0)
                Fatisyeri = dstsa
            Catch
                Fatisyeri = ""
            End Try
            Try
                ' The warehouse setting is parsed in the same way as the division: first comma
                ' field, converted to Integer, and empty on failure.
                Dim Fatambart As Integer = Split(ReadINI("FatSetting", "Ambar", Application.StartupPath & "\" & Rstfirma & "FatSetting"), ",")(0)
                Fatambar = Fatambart
            Catch
                Fatambar = ""
            End Try

            Fatdokizno = ReadINI("FatSetting", "DokizNo", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Try
                isyeriflag = ReadINI("FatSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                isyeriflag = "0"
            End Try
            Try
                ambarflag = ReadINI("FatSetting", "Ambflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                ambarflag = "0"
            End Try
            Try
                ticislmflag = ReadINI("FatSetting", "Tcrislmflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                ticislmflag = "0"
            End Try
            Try
                odmplnflag = ReadINI("FatSetting", "OdmPlnflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                odmplnflag = "0"
            End Try
            Try
                satelflag = ReadINI("FatSetting", "Satelflag", Application.StartupPath & "\" & Rstfirma & "FatSetting")
            Catch
                satelflag = "0"
            End Try
        End If


    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuAc()
    End Sub
    Sub hataformuAc()
        ' The check needs an invoice XML to have been read first, so faturaxmlyolu must be set.
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Every error entry is split on "<1>", and its third field (index 2) is appended. The
        ' joined text is only used to test whether any of the eleven lists holds a non-empty
        ' message.
        Dim toplhata As String = ""
        For kh As Integer = 0 To FATKONHATALIST.Count - 1
            toplhata += Split(FATKONHATALIST(kh), "<1>")(2)
        Next
        For ch As Integer = 0 To CARIHATALIST.Count - 1
            toplhata += Split(CARIHATALIST(ch), "<1>")(2)
        Next
        For onp As Integer = 0 To ODMPLANHATALIST.Count - 1
            toplhata += Split(ODMPLANHATALIST(onp), "<1>")(2)
        Next
        For tg As Integer = 0 To TICISLGRPHATALIST.Count - 1
            toplhata += Split(TICISLGRPHATALIST(tg), "<1>")(2)
        Next
        For sh As Integer = 0 To SATELHATALIST.Count - 1
            toplhata += Split(SATELHATALIST(sh), "<1>")(2)
        Next
        For ml As Integer = 0 To MLZHATALIST.Count - 1
            toplhata += Split(MLZHATALIST(ml), "<1>")(2)
        Next
        For sht As Integer = 0 To SATIRAMBARHATALIST.Count - 1
            toplhata += Split(SATIRAMBARHATALIST(sht), "<1>")(2)
        Next
        For brimayar As Integer = 0 To BIRIMSETHATALIST.Count - 1
            toplhata += Split(BIRIMSETHATALIST(brimayar), "<1>")(2)
        Next
        For brm As Integer = 0 To BIRIMHATALIST.Count - 1
            toplhata += Split(BIRIMHATALIST(brm), "<1>")(2)
        Next
        For i As Integer = 0 To ISYERIHATALIST.Count - 1
            toplhata += Split(ISYERIHATALIST(i), "<1>")(2)
        Next

        For a As Integer = 0 To AMBARHATALIST.Count - 1
            toplhata += Split(AMBARHATALIST(a), "<1>")(2)
        Next

        ' If every third field is empty, including when all lists are empty, no error form is
        ' shown.
        If toplhata = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)

            Exit Sub
        End If
        ' An empty jgfatselectid opens the error form with no single record chosen; the toolbar
        ' button below instead passes the focused row's ID.
        jgfatselectid = ""
        jgfaturahalariform.ShowDialog()
        jgfaturahalariform.Dispose()
    End Sub


    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' RowCount guards the focused-row lookup, so an empty grid shows a message instead of the
        ' error form.
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' jgfatselectid takes the ID cell of the focused row, which the error form reads once it
        ' opens.
        jgfatselectid = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID")
        jgfaturahalariform.ShowDialog()
        jgfaturahalariform.Dispose()
    End Sub


End Class
