' Turns the checked rows of GridView1 into one indented XML file at the path in xmladi, with one
' INVOICE element per row. Each INVOICE holds header fields taken from the grid row and from
' form-level settings and flags, a single DISPATCH, and TRANSACTIONS built from the matching lines
' in faturasatir. While the lines are written, a small string table collects amounts from lines
' with a negative price or quantity and from the TUR 2 lines that follow them. Their total becomes
' one extra TYPE 2 transaction for that invoice. After the file is closed, carixmlolustur and
' stokxmlolustur run, a success message is shown, and faturasablonkaydet is called last, so an
' error in any of these steps lands in the same error handler.
Imports System.Web
Imports System.Data.OleDb
Imports System.Xml
Imports System.Text
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Needs GridView1 loaded with the columns read below, faturasatir holding the line rows keyed
    ''' by FATREF, and xmladi set to the output path; progress is reported through progresTex,
    ''' progresMax, progresValue and progresKapat.
    ''' </summary>
    Public Sub logofaturakaydet()
        ' Declared outside the Try so the Catch block can close a writer that is already open; it
        ' stays Nothing if the constructor itself fails.
        Dim xml As XmlTextWriter = Nothing
        Try

            ' Carries state from one written line to the next: 1 means the last written line had a
            ' negative price or quantity, so following TUR 2 lines are collected instead of
            ' written.
            Dim sayac As Integer = 0
            Dim miktar As Double = 0
            Dim fiyat As Double = 0
            Dim dt As New DataTable
            Dim dr As DataRow
            ' toptut accumulates the extra transaction total for the current invoice; tut holds
            ' one rounded TUTAR while it is added.
            Dim toptut, tut As Double
            toptut = 0
            tut = 0
            dt.Rows.Clear()
            dt.Columns.Clear()
            ' All three columns are strings, which is why the filters further down compare ID with
            ' the quoted literal '1000'.
            dt.Columns.Add("ID", Type.GetType("System.String"))
            dt.Columns.Add("TUTAR", Type.GetType("System.String"))
            dt.Columns.Add("GENTUTAR", Type.GetType("System.String"))
            Dim dirfatura As String = 0
            Dim diriade As String = 0
            dirfatura = ReadINI("EFatSetting", "efatirs", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")
            diriade = ReadINI("EFatSetting", "earirs", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")

            ' Encoding.Default is the machine's ANSI code page on .NET Framework, so the bytes in
            ' the file depend on the system locale.
            xml = New XmlTextWriter(xmladi, Encoding.Default)
            ' Passing True makes the XML declaration carry standalone="yes".
            xml.WriteStartDocument(True)
            xml.Formatting = Formatting.Indented
            xml.Indentation = 2

            Dim faturalar As String = "-2-3-7-8-9-10-14-"
            Dim irsaliyeler As String = "-1-4-5-6-13-26-6-2-"
            ' The root element is chosen only from grid row 0, whether or not that row is checked,
            ' and the closing WriteEndElement after the row loop ends it.
            If faturalar.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then xml.WriteStartElement("SALES_INVOICES")
            If irsaliyeler.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then xml.WriteStartElement("PURCHASE_INVOICES")
            progresTex("Xml Dosyası Hazırlanıyor...")
            ' The maximum is the last row index, and progresValue below receives the row index iv,
            ' so the bar advances only on checked rows and can jump over unchecked ones.
            progresMax(GridView1.DataRowCount - 1)

            For iv = 0 To GridView1.DataRowCount - 1

                If GridView1.GetRowCellValue(iv, "SEC").ToString = "1" Then
                    ' DoEvents keeps the form responsive and lets a cancel action set yuklemeiptal
                    ' between invoices.
                    Application.DoEvents()
                    progresValue(iv)
                    ' On cancel the writer is closed with the invoices written so far. The method
                    ' then returns without building the cari and stok files, without a message and
                    ' without calling faturasablonkaydet.
                    If yuklemeiptal = True Then xml.Close() : progresKapat() : Exit Sub

                    xml.WriteStartElement("INVOICE")
                    xml.WriteAttributeString("DBOP", "INS")
                    xml.WriteElementString("TYPE", GridView1.GetRowCellValue(iv, "TUR").ToString)
                    xml.WriteElementString("NUMBER", GridView1.GetRowCellValue(iv, "NO").ToString)
                    xml.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(iv, "DOKIZNO").ToString)
                    ' DATE and TIME both come from the TARIH cell after tarihduzelt, while
                    ' DOC_DATE comes from BNOTARIH.
                    xml.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(iv, "TARIH").ToString))
                    xml.WriteElementString("DOC_DATE", tarihduzelt(GridView1.GetRowCellValue(iv, "BNOTARIH").ToString))
                    xml.WriteElementString("TIME", saathesaplama(tarihduzelt(GridView1.GetRowCellValue(iv, "TARIH").ToString)))
                    ' The auxiliary and authorization codes are form-wide values, so every invoice
                    ' in the file gets the same ones; they are left out when empty.
                    If Not Fatozkod = "" Then xml.WriteElementString("AUXIL_CODE", Fatozkod)
                    If Not FatyetKod = "" Then xml.WriteElementString("AUTH_CODE", FatyetKod)
                    If Not GridView1.GetRowCellValue(iv, "BNO").ToString = "" Then xml.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(iv, "BNO").ToString)
                    xml.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(iv, "CRKOD").ToString)

                    ' With ambarflag "1" the warehouse comes from each grid row's AMBAR. Otherwise
                    ' the form-wide Fatambar is used. In both cases the same value fills the
                    ' warehouse and the cost group, and nothing is written when it is empty.
                    If ambarflag = "1" Then
                        If Not GridView1.GetRowCellValue(iv, "AMBAR").ToString = "" Then
                            xml.WriteElementString("SOURCE_WH", GridView1.GetRowCellValue(iv, "AMBAR").ToString)
                            xml.WriteElementString("SOURCE_COST_GRP", GridView1.GetRowCellValue(iv, "AMBAR").ToString)
                        End If
                    Else
                        If Not Fatambar = "" Then
                            xml.WriteElementString("SOURCE_WH", Fatambar)
                            xml.WriteElementString("SOURCE_COST_GRP", Fatambar)
                        End If
                    End If


                    xml.WriteElementString("POST_FLAGS", postvalue)
                    ' The header totals are written as zeros here, and each line below also writes
                    ' TOTAL 0, so none of these amounts are filled in by this file.
                    xml.WriteElementString("VAT_RATE", "0")
                    xml.WriteElementString("ADD_DISCOUNTS", "0")
                    xml.WriteElementString("TOTAL_DISCOUNTS", "0")
                    xml.WriteElementString("TOTAL_DISCOUNTED", "0")
                    xml.WriteElementString("TOTAL_VAT", "0")
                    xml.WriteElementString("TOTAL_GROSS", "0")
                    xml.WriteElementString("TOTAL_NET", "0")

                    xml.WriteElementString("NOTES1", GridView1.GetRowCellValue(iv, "NOTES1").ToString)
                    xml.WriteElementString("NOTES2", GridView1.GetRowCellValue(iv, "NOTES2").ToString)

                    ' The payment plan is written only when odmplnflag is "1" and the row has an
                    ' ODPLN value; the same check is repeated for the dispatch.
                    If odmplnflag = "1" And Not GridView1.GetRowCellValue(iv, "ODPLN").ToString = "" Then xml.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(iv, "ODPLN").ToString)

                    ' Same pattern as the warehouse: the per-row ISYERI is used when isyeriflag is
                    ' "1", the form-wide Fatisyeri otherwise.
                    If isyeriflag = "1" Then
                        If Not GridView1.GetRowCellValue(iv, "ISYERI").ToString = "" Then xml.WriteElementString("DIVISION", GridView1.GetRowCellValue(iv, "ISYERI").ToString)
                    Else
                        If Not Fatisyeri = "" Then xml.WriteElementString("DIVISION", Fatisyeri)
                    End If


                    xml.WriteElementString("CREATED_BY", "1")

                    ' The header passes only the date part of Now to tarihduzelt, while the
                    ' dispatch below passes Now with its time.
                    xml.WriteElementString("DATE_CREATED", tarihduzelt(Now.Date.Date))
                    xml.WriteElementString("HOUR_CREATED", Hour(Now))
                    xml.WriteElementString("MIN_CREATED", Minute(Now))
                    xml.WriteElementString("SEC_CREATED", Second(Now))
                    xml.WriteElementString("CURRSEL_TOTALS", "1")

                    ' Each optional field needs its own flag set to "1" and a non-empty cell:
                    ' trading group, salesman and shipping agent.
                    If ticislmflag = "1" And Not GridView1.GetRowCellValue(iv, "TICISLGRP").ToString = "" Then xml.WriteElementString("TRADING_GRP", GridView1.GetRowCellValue(iv, "TICISLGRP").ToString)
                    If satelflag = "1" And Not GridView1.GetRowCellValue(iv, "SATICI").ToString = "" Then xml.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(iv, "SATICI").ToString)
                    If SevknoTasiyiciflag = "1" And Not GridView1.GetRowCellValue(iv, "TASIYICIKOD").ToString = "" Then xml.WriteElementString("SHIPPING_AGENT", GridView1.GetRowCellValue(iv, "TASIYICIKOD").ToString)

                    ' Each invoice gets exactly one DISPATCH. Its NUMBER and ORIG_NUMBER come from
                    ' IRSNO, while DOC_TRACK_NR and INVOICE_NUMBER come from the invoice NO.
                    xml.WriteStartElement("DISPATCHES")
                    xml.WriteStartElement("DISPATCH")
                    xml.WriteElementString("TYPE", GridView1.GetRowCellValue(iv, "TUR").ToString)
                    xml.WriteElementString("NUMBER", GridView1.GetRowCellValue(iv, "IRSNO").ToString)
                    xml.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(iv, "NO").ToString)
                    xml.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(iv, "TARIH").ToString))
                    xml.WriteElementString("TIME", saathesaplama(tarihduzelt(GridView1.GetRowCellValue(iv, "TARIH").ToString)))
                    ' Unlike the header, AUXIL_CODE is written here even when Fatozkod is empty.
                    xml.WriteElementString("AUXIL_CODE", Fatozkod)
                    xml.WriteElementString("INVOICE_NUMBER", GridView1.GetRowCellValue(iv, "NO").ToString)
                    xml.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(iv, "CRKOD").ToString)
                    xml.WriteElementString("INVOICED", "0")
                    xml.WriteElementString("TOTAL_EXPENSES", "0")
                    xml.WriteElementString("TOTAL_VAT", "0")
                    xml.WriteElementString("TOTAL_NET", "0")

                    If odmplnflag = "1" And Not GridView1.GetRowCellValue(iv, "ODPLN").ToString = "" Then xml.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(iv, "ODPLN").ToString)
                    xml.WriteElementString("CREATED_BY", "1")
                    xml.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    xml.WriteElementString("HOUR_CREATED", Hour(Now))
                    xml.WriteElementString("MIN_CREATED", Minute(Now))
                    xml.WriteElementString("SEC_CREATED", Second(Now))
                    xml.WriteElementString("ORIG_NUMBER", GridView1.GetRowCellValue(iv, "IRSNO").ToString)
                    If satelflag = "1" And Not GridView1.GetRowCellValue(iv, "SATICI").ToString = "" Then xml.WriteElementString("SALESMANCODE", GridView1.GetRowCellValue(iv, "SATICI").ToString)
                    ' Two closes end DISPATCH and then DISPATCHES, before TRANSACTIONS opens as a
                    ' sibling inside INVOICE.
                    xml.WriteEndElement()
                    xml.WriteEndElement()

                    xml.WriteStartElement("TRANSACTIONS")

                    ' First pass covers this invoice's lines except TUR 5; the second loop writes
                    ' the TUR 5 lines afterwards, so they always come last inside TRANSACTIONS.
                    For Each satir As DataRow In faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(iv, "REF").ToString & "' AND TUR<>'5'")
                        miktar = 0
                        fiyat = 0
                        ' TUR 2 lines keep a price of 0, and a value CDbl cannot parse, such as an
                        ' empty cell, also becomes 0.
                        If Not satir("TUR").ToString = "2" Then
                            Try
                                fiyat = CDbl(satir("BIRIMFIYAT").ToString)
                            Catch
                                fiyat = 0
                            End Try
                        End If

                        ' Quantity is parsed only for lines that are neither TUR 2 nor TUR 5, so
                        ' in the TUR 5 loop only a negative BIRIMFIYAT can trigger the negative
                        ' branch.
                        If Not satir("TUR").ToString = "2" And Not satir("TUR").ToString = "5" Then
                            Try
                                miktar = CDbl(satir("MIKTAR").ToString)
                            Catch
                                miktar = 0
                            End Try
                        End If

                        ' A TUR 2 line right after a negative line, or after other TUR 2 lines
                        ' collected the same way, is not written. Its TUTAR is stored under ID
                        ' Rows.Count+1, which is 2, 3 and so on after the ID 1000 row.
                        If sayac = 1 And satir("TUR").ToString = "2" Then

                            dr = dt.NewRow
                            dr("ID") = dt.Rows.Count + 1
                            dr("TUTAR") = CNv(satir("TUTAR").ToString)
                            dr("GENTUTAR") = "0"
                            dt.Rows.Add(dr)

                        Else
                            ' Any line that is written clears the flag, so only an unbroken run of
                            ' TUR 2 lines right after a negative line is collected.
                            sayac = 0

                            xml.WriteStartElement("TRANSACTION")
                            ' TUR is mapped for the TYPE element: empty becomes 0, 16 becomes 6,
                            ' 17 becomes 7, and any other value is written as it is.
                            If satir("TUR").ToString = "" Then
                                xml.WriteElementString("TYPE", "0")
                            ElseIf satir("TUR").ToString = "16" Then
                                xml.WriteElementString("TYPE", "6")
                            ElseIf satir("TUR").ToString = "17" Then
                                xml.WriteElementString("TYPE", "7")
                            Else
                                xml.WriteElementString("TYPE", satir("TUR").ToString)
                            End If

                            xml.WriteElementString("MASTER_CODE", satir("URUNKODU").ToString)

                            If ambarflag = "1" Then
                                If Not satir("AMBAR").ToString = "" Then
                                    xml.WriteElementString("SOURCEINDEX", satir("AMBAR").ToString)
                                    xml.WriteElementString("SOURCECOSTGRP", satir("AMBAR").ToString)
                                End If
                            Else
                                If Not Fatambar = "" Then
                                    xml.WriteElementString("SOURCEINDEX", Fatambar)
                                    xml.WriteElementString("SOURCECOSTGRP", Fatambar)
                                End If
                            End If

                            ' For a line with a negative price or quantity, the quantity is
                            ' written with every minus sign removed and the price as 0. The
                            ' absolute FIYAT value goes into the table under ID 1000, to be moved
                            ' into the extra transaction.
                            If Math.Sign(fiyat) = -1 Or Math.Sign(miktar) = -1 Then
                                sayac = 1
                                dr = dt.NewRow
                                dr("ID") = "1000"
                                dr("TUTAR") = "0"
                                dr("GENTUTAR") = CNv(Replace(satir("FIYAT").ToString, "-", ""))
                                dt.Rows.Add(dr)
                                xml.WriteElementString("QUANTITY", Replace(satir("MIKTAR").ToString, "-", ""))
                                xml.WriteElementString("PRICE", "0")
                            Else
                                xml.WriteElementString("QUANTITY", satir("MIKTAR").ToString)
                                xml.WriteElementString("PRICE", satir("BIRIMFIYAT").ToString)
                            End If
                            xml.WriteElementString("TOTAL", "0")
                            xml.WriteElementString("DISCOUNT_RATE", satir("ORAN").ToString)
                            xml.WriteElementString("COST_DISTR", "0")
                            xml.WriteElementString("DISCOUNT_DISTR", "0")
                            xml.WriteElementString("UNIT_CODE", satir("BIRIM").ToString)
                            xml.WriteElementString("VAT_RATE", satir("KDV").ToString)
                            xml.WriteElementString("VAT_AMOUNT", "0")
                            xml.WriteElementString("VAT_BASE", "0")
                            xml.WriteElementString("BILLED", "1")
                            ' TUR 17 lines, written with TYPE 7, are also marked COMPOSITE.
                            If satir("TUR").ToString = "17" Then
                                xml.WriteElementString("COMPOSITE", "1")
                            End If
                            xml.WriteElementString("RET_COST_TYPE", "1")
                            xml.WriteElementString("TOTAL_NET", "0")
                            xml.WriteElementString("DETAILS", "")
                            xml.WriteElementString("EDT_CURR", "1")
                            xml.WriteElementString("VATEXCEPT_REASON", "kdv içermez")
                            xml.WriteEndElement()
                        End If
                    Next

                    ' Second pass over the same invoice, now only TUR 5 lines. Because TUR is
                    ' never 2 here, every row is written, and the sayac check only resets the
                    ' flag.
                    For Each satir As DataRow In faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(iv, "REF").ToString & "' AND TUR='5'")
                        miktar = 0
                        fiyat = 0
                        If Not satir("TUR").ToString = "2" Then
                            Try
                                fiyat = CDbl(satir("BIRIMFIYAT").ToString)
                            Catch
                                fiyat = 0
                            End Try
                        End If

                        If Not satir("TUR").ToString = "2" And Not satir("TUR").ToString = "5" Then
                            Try
                                miktar = CDbl(satir("MIKTAR").ToString)
                            Catch
                                miktar = 0
                            End Try
                        End If

                        If sayac = 1 And satir("TUR").ToString = "2" Then

                            dr = dt.NewRow
                            dr("ID") = dt.Rows.Count + 1
                            dr("TUTAR") = CNv(satir("TUTAR").ToString)
                            dr("GENTUTAR") = "0"
                            dt.Rows.Add(dr)

                        Else
                            sayac = 0

                            xml.WriteStartElement("TRANSACTION")
                            If satir("TUR").ToString = "" Then
                                xml.WriteElementString("TYPE", "0")
                            ElseIf satir("TUR").ToString = "16" Then
                                xml.WriteElementString("TYPE", "6")
                            ElseIf satir("TUR").ToString = "17" Then
                                xml.WriteElementString("TYPE", "7")
                            Else
                                xml.WriteElementString("TYPE", satir("TUR").ToString)
                            End If

                            xml.WriteElementString("MASTER_CODE", satir("URUNKODU").ToString)

                            If ambarflag = "1" Then
                                If Not satir("AMBAR").ToString = "" Then
                                    xml.WriteElementString("SOURCEINDEX", satir("AMBAR").ToString)
                                    xml.WriteElementString("SOURCECOSTGRP", satir("AMBAR").ToString)
                                End If
                            Else
                                If Not Fatambar = "" Then
                                    xml.WriteElementString("SOURCEINDEX", Fatambar)
                                    xml.WriteElementString("SOURCECOSTGRP", Fatambar)
                                End If
                            End If

                            If Math.Sign(fiyat) = -1 Or Math.Sign(miktar) = -1 Then
                                sayac = 1
                                dr = dt.NewRow
                                dr("ID") = "1000"
                                dr("TUTAR") = "0"
                                dr("GENTUTAR") = CNv(Replace(satir("FIYAT").ToString, "-", ""))
                                dt.Rows.Add(dr)
                                xml.WriteElementString("QUANTITY", Replace(satir("MIKTAR").ToString, "-", ""))
                                xml.WriteElementString("PRICE", "0")
                            Else
                                xml.WriteElementString("QUANTITY", satir("MIKTAR").ToString)
                                xml.WriteElementString("PRICE", satir("BIRIMFIYAT").ToString)
                            End If
                            xml.WriteElementString("TOTAL", "0")
                            xml.WriteElementString("DISCOUNT_RATE", satir("ORAN").ToString)
                            xml.WriteElementString("COST_DISTR", "0")
                            xml.WriteElementString("DISCOUNT_DISTR", "0")
                            xml.WriteElementString("UNIT_CODE", satir("BIRIM").ToString)
                            xml.WriteElementString("VAT_RATE", satir("KDV").ToString)
                            xml.WriteElementString("VAT_AMOUNT", "0")
                            xml.WriteElementString("VAT_BASE", "0")
                            xml.WriteElementString("BILLED", "1")
                            If satir("TUR").ToString = "17" Then
                                xml.WriteElementString("COMPOSITE", "1")
                            End If
                            xml.WriteElementString("RET_COST_TYPE", "1")
                            xml.WriteElementString("TOTAL_NET", "0")
                            xml.WriteElementString("DETAILS", "")
                            xml.WriteElementString("EDT_CURR", "1")
                            xml.WriteElementString("VATEXCEPT_REASON", "kdv içermez")
                            xml.WriteEndElement()
                        End If
                    Next

                    ' Both sums restart for each invoice. The table is cleared after use, so
                    ' amounts never carry over to the next invoice.
                    toptut = 0
                    tut = 0


                    ' ID 1000 rows add their absolute FIYAT amounts. The other rows add their
                    ' TUTAR through CRound with 2 digits.
                    For Each satir As DataRow In dt.Select("ID = '1000'")
                        toptut += CDbl(satir("GENTUTAR").ToString)

                    Next


                    For Each satir As DataRow In dt.Select("ID <> '1000'")
                        tut = CRound(CDbl(satir("TUTAR").ToString), 2)
                        toptut += tut
                    Next


                    ' Example: one negative line with FIYAT -25, followed by TUR 2 lines with
                    ' TUTAR 3 and 1.5, gives toptut 25 + 3 + 1.5 = 29.5. Because that is positive,
                    ' one TYPE 2 transaction is added with TOTAL from CVn(29.5). A total of zero
                    ' or less writes nothing.
                    If Math.Sign(toptut) = 1 Then

                        xml.WriteStartElement("TRANSACTION")
                        xml.WriteElementString("TYPE", "2")
                        xml.WriteElementString("MASTER_CODE", "")
                        xml.WriteElementString("DETAIL_LEVEL", "1")
                        xml.WriteElementString("DISCEXP_CALC", "1")
                        xml.WriteElementString("TOTAL", CVn(toptut))
                        xml.WriteEndElement()
                    End If
                    dt.Rows.Clear()

                    ' Closes TRANSACTIONS, so OP_STATUS and the e-invoice fields below become
                    ' children of INVOICE after the line list.
                    xml.WriteEndElement()
                    If Not GridView1.GetRowCellValue(iv, "ISLEM").ToString = "" Then xml.WriteElementString("OP_STATUS", GridView1.GetRowCellValue(iv, "ISLEM").ToString)


                    ' EFAT values 1 and 2 are passed on as PROFILE_ID with EINVOICE 1. A value of
                    ' 3 gives EINVOICE 2 with send mode 2. Any EFAT value not listed in these
                    ' branches writes no e-invoice fields.
                    If GridView1.GetRowCellValue(iv, "EFAT").ToString = "1" Or GridView1.GetRowCellValue(iv, "EFAT").ToString = "2" Then

                        xml.WriteElementString("EINVOICE", "1")
                        xml.WriteElementString("EDURATION_TYPE", "0")
                        xml.WriteElementString("PROFILE_ID", GridView1.GetRowCellValue(iv, "EFAT").ToString)

                    ElseIf GridView1.GetRowCellValue(iv, "EFAT").ToString = "3" Then

                        xml.WriteElementString("EINVOICE", "2")
                        xml.WriteElementString("EDURATION_TYPE", "0")
                        xml.WriteElementString("PROFILE_ID", GridView1.GetRowCellValue(iv, "EFAT").ToString)
                        xml.WriteElementString("EARCHIVEDETR_SENDMOD", "2")

                    ElseIf GridView1.GetRowCellValue(iv, "EFAT").ToString = "11" Or GridView1.GetRowCellValue(iv, "EFAT").ToString = "22" Then

                        ' For 11 and 22 the profile is always written as 1, and the invoice is
                        ' marked as standing in place of a dispatch.
                        xml.WriteElementString("EINVOICE", "1")
                        xml.WriteElementString("EDURATION_TYPE", "0")
                        xml.WriteElementString("PROFILE_ID", "1")
                        xml.WriteElementString("EINSTEAD_OF_DISPATCH", "1")


                    ElseIf GridView1.GetRowCellValue(iv, "EFAT").ToString = "33" Then

                        ' For 33 the profile is 2, with both the e-invoice and the e-archive
                        ' in-place-of-dispatch markers set.
                        xml.WriteElementString("EINVOICE", "2")
                        xml.WriteElementString("EDURATION_TYPE", "0")
                        xml.WriteElementString("PROFILE_ID", "2")
                        xml.WriteElementString("EARCHIVEDETR_SENDMOD", "2")
                        xml.WriteElementString("EINSTEAD_OF_DISPATCH", "1")
                        xml.WriteElementString("EARCHIVEDETR_INSTEADOFDESP", "1")

                    End If

                    ' Closes INVOICE; the loop body keeps start and end elements paired for each
                    ' checked row.
                    xml.WriteEndElement()
                End If
            Next


            ' Closes the root element opened from row 0's TUR, then the document, and flushes and
            ' closes the file before the other exports run.
            xml.WriteEndElement()
            xml.WriteEndDocument()
            xml.Close()

            ' These run only after the invoice file is complete; an exception in them, in the
            ' message or in faturasablonkaydet is reported by the same Catch below.
            carixmlolustur()
            stokxmlolustur()

            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
            faturasablonkaydet()

        Catch
            ' Any failure in the block closes the writer if it was created, hides the progress
            ' display and shows Err.Description; the later steps are skipped.
            If xml IsNot Nothing Then xml.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
