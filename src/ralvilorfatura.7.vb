' Exports the checked invoice rows of GridView1 as an indented XML file at the path in xmladi.
' Each checked row becomes one INVOICE element holding a single DISPATCH and the TRANSACTIONS list
' taken from the faturasatir table by the row's REF. Many form-level flags and defaults (fattakip,
' ambarflag, Fatambar, odmplnflag and others) decide which optional elements are written. Progress
' goes through progresTex, progresMax and progresValue, and progresKapat closes it. The
' yuklemeiptal flag, checked on each checked row, stops the export early. The toolbar handler
' shows the parameter dialog, resets that flag and opens the progress form tagged
' "ralvilorfaturayukle".
Imports System.Xml
Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the whole file in one pass over the grid. Any exception goes to the Catch block,
    ''' which closes the writer and shows the error text, so the caller never sees the exception.
    ''' </summary>
    Sub logoxmlkaydet()
        Dim xmlyaz As System.Xml.XmlTextWriter = Nothing
        Try
            ' Encoding.Default is the system ANSI code page, and the XML declaration records that
            ' encoding. WriteStartDocument(True) marks the document standalone.
            xmlyaz = New System.Xml.XmlTextWriter(xmladi, System.Text.Encoding.Default)
            xmlyaz.WriteStartDocument(True)
            xmlyaz.Formatting = Formatting.Indented
            xmlyaz.Indentation = 2
            ' Codes are wrapped in dashes so Contains matches whole codes only. For TUR "1", "-1-"
            ' matches the purchase list, while the sales entries "-10-" and "-14-" do not match.
            ' Only the first grid row's TUR chooses the root element, whatever types later rows
            ' have.
            Dim satisgeneltur As String = "-2-3-7-8-9-10-14-"
            Dim aliscakgeneltur As String = "-1-4-5-6-13-26-"
            If satisgeneltur.Contains("-" & Trim(GridView1.GetRowCellValue(0, "TUR").ToString) & "-") Then
                xmlyaz.WriteStartElement("SALES_INVOICES")
            End If
            If aliscakgeneltur.Contains("-" & Trim(GridView1.GetRowCellValue(0, "TUR").ToString) & "-") Then
                xmlyaz.WriteStartElement("PURCHASE_INVOICES")
            End If
            progresTex("Xml Dosyası Hazırlanıyor...")
            ' The maximum is the last row index, so progresValue(i) reaches it exactly on the
            ' final row.
            progresMax(GridView1.DataRowCount - 1)
            For i As Integer = 0 To GridView1.DataRowCount - 1
                If Trim(GridView1.GetRowCellValue(i, "SEC").ToString) = "1" Then
                    ' DoEvents lets the UI run pending events, including a cancel that sets
                    ' yuklemeiptal. Unchecked rows skip both this and the cancel check.
                    Application.DoEvents()
                    progresValue(i)
                    If yuklemeiptal = True Then
                        ' Cancelling closes the writer with the document unfinished and shows no
                        ' message.
                        xmlyaz.Close()
                        progresKapat()
                        Exit Sub
                    End If
                    xmlyaz.WriteStartElement("INVOICE")
                    xmlyaz.WriteAttributeString("DBOP", "INS")
                    xmlyaz.WriteElementString("TYPE", Trim(GridView1.GetRowCellValue(i, "TUR").ToString))
                    xmlyaz.WriteElementString("NUMBER", Trim(GridView1.GetRowCellValue(i, "NO").ToString))
                    ' When fattakip is "1", the tracking number repeats the invoice NO. Otherwise
                    ' the fixed Fatdokizno is used, and the element is left out when that is
                    ' empty. The dispatch block repeats the same rule.
                    If fattakip = "1" Then
                        xmlyaz.WriteElementString("DOC_TRACK_NR", Trim(GridView1.GetRowCellValue(i, "NO").ToString))
                    Else
                        If Fatdokizno <> "" Then
                            xmlyaz.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If
                    End If
                    ' Both dates pass through tarihduzelt, and TIME is derived by saathesaplama
                    ' from the same normalised TARIH value.
                    xmlyaz.WriteElementString("DATE", tarihduzelt(Trim(GridView1.GetRowCellValue(i, "TARIH").ToString)))
                    xmlyaz.WriteElementString("DOC_DATE", tarihduzelt(Trim(GridView1.GetRowCellValue(i, "BNOTARIH").ToString)))
                    xmlyaz.WriteElementString("TIME", saathesaplama(tarihduzelt(Trim(GridView1.GetRowCellValue(i, "TARIH").ToString))))
                    If Fatozkod <> "" Then xmlyaz.WriteElementString("AUXIL_CODE", Fatozkod)
                    If FatyetKod <> "" Then xmlyaz.WriteElementString("AUTH_CODE", FatyetKod)
                    If Trim(GridView1.GetRowCellValue(i, "BNO").ToString) <> "" Then xmlyaz.WriteElementString("DOC_NUMBER", Trim(GridView1.GetRowCellValue(i, "BNO").ToString))
                    xmlyaz.WriteElementString("ARP_CODE", Trim(GridView1.GetRowCellValue(i, "CRKOD").ToString))
                    If Trim(GridView1.GetRowCellValue(i, "SEVKCARINO").ToString) <> "" Then xmlyaz.WriteElementString("ARP_CODE_SHPM", Trim(GridView1.GetRowCellValue(i, "SEVKCARINO").ToString))
                    If Trim(GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString) <> "" Then xmlyaz.WriteElementString("SHIPLOC_CODE", Trim(GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString))
                    ' With ambarflag "1", each row supplies its own AMBAR as both warehouse and
                    ' cost group, and an empty cell writes neither. Otherwise the form-wide
                    ' Fatambar is used for every invoice.
                    If ambarflag = "1" Then
                        If Trim(GridView1.GetRowCellValue(i, "AMBAR").ToString) <> "" Then
                            xmlyaz.WriteElementString("SOURCE_WH", Trim(GridView1.GetRowCellValue(i, "AMBAR").ToString))
                            xmlyaz.WriteElementString("SOURCE_COST_GRP", Trim(GridView1.GetRowCellValue(i, "AMBAR").ToString))
                        End If
                    Else
                        If Fatambar <> "" Then
                            xmlyaz.WriteElementString("SOURCE_WH", Fatambar)
                            xmlyaz.WriteElementString("SOURCE_COST_GRP", Fatambar)
                        End If
                    End If
                    ' Tax, discount and total amounts at invoice level are written as fixed "0".
                    ' Only the line elements further down carry quantities, prices, discount rates
                    ' and VAT rates.
                    xmlyaz.WriteElementString("POST_FLAGS", postvalue)
                    xmlyaz.WriteElementString("VAT_RATE", "0")
                    xmlyaz.WriteElementString("ADD_DISCOUNTS", "0")
                    xmlyaz.WriteElementString("TOTAL_DISCOUNTS", "0")
                    xmlyaz.WriteElementString("TOTAL_DISCOUNTED", "0")
                    xmlyaz.WriteElementString("TOTAL_VAT", "0")
                    xmlyaz.WriteElementString("TOTAL_GROSS", "0")
                    xmlyaz.WriteElementString("TOTAL_NET", "0")
                    ' PAYMENT_CODE needs both the flag set to "1" and a non-empty ODPLN cell. With
                    ' the flag "1" and the cell empty, nothing is written.
                    If odmplnflag = "1" And Trim(GridView1.GetRowCellValue(i, "ODPLN").ToString) <> "" Then
                        xmlyaz.WriteElementString("PAYMENT_CODE", Trim(GridView1.GetRowCellValue(i, "ODPLN").ToString))
                    End If
                    ' DIVISION follows the same per-row-or-default choice as the warehouse: the
                    ' ISYERI cell when isyeriflag is "1", else Fatisyeri.
                    If isyeriflag = "1" Then
                        If Trim(GridView1.GetRowCellValue(i, "ISYERI").ToString) <> "" Then xmlyaz.WriteElementString("DIVISION", Trim(GridView1.GetRowCellValue(i, "ISYERI").ToString))
                    Else
                        If Fatisyeri <> "" Then xmlyaz.WriteElementString("DIVISION", Fatisyeri)
                    End If
                    xmlyaz.WriteElementString("CREATED_BY", "1")
                    xmlyaz.WriteElementString("DATE_CREATED", tarihduzelt(Now.Date))
                    ' Hour, Minute and Second return Integers, which VB converts to strings for
                    ' WriteElementString. Each call reads Now separately.
                    xmlyaz.WriteElementString("HOUR_CREATED", Hour(Now))
                    xmlyaz.WriteElementString("MIN_CREATED", Minute(Now))
                    xmlyaz.WriteElementString("SEC_CREATED", Second(Now))
                    xmlyaz.WriteElementString("CURRSEL_TOTALS", "1")
                    If ticislmflag = "1" And Trim(GridView1.GetRowCellValue(i, "TICISLGRP").ToString) <> "" Then
                        xmlyaz.WriteElementString("TRADING_GRP", Trim(GridView1.GetRowCellValue(i, "TICISLGRP").ToString))
                    End If
                    If satelflag = "1" And Trim(GridView1.GetRowCellValue(i, "SATICI").ToString) <> "" Then
                        xmlyaz.WriteElementString("SALESMAN_CODE", Trim(GridView1.GetRowCellValue(i, "SATICI").ToString))
                    End If
                    ' Each invoice gets exactly one DISPATCH, numbered by IRSNO and linked back
                    ' through INVOICE_NUMBER. The two WriteEndElement calls after it close
                    ' DISPATCH first, then DISPATCHES.
                    xmlyaz.WriteStartElement("DISPATCHES")
                    xmlyaz.WriteStartElement("DISPATCH")
                    xmlyaz.WriteElementString("TYPE", Trim(GridView1.GetRowCellValue(i, "TUR").ToString))
                    xmlyaz.WriteElementString("NUMBER", Trim(GridView1.GetRowCellValue(i, "IRSNO").ToString))
                    If fattakip = "1" Then
                        xmlyaz.WriteElementString("DOC_TRACK_NR", Trim(GridView1.GetRowCellValue(i, "NO").ToString))
                    Else
                        If Fatdokizno <> "" Then
                            xmlyaz.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If
                    End If
                    xmlyaz.WriteElementString("DATE", tarihduzelt(Trim(GridView1.GetRowCellValue(i, "TARIH").ToString)))
                    xmlyaz.WriteElementString("TIME", saathesaplama(tarihduzelt(Trim(GridView1.GetRowCellValue(i, "TARIH").ToString))))
                    ' Unlike the invoice level, AUXIL_CODE is written here unconditionally, as an
                    ' empty element when Fatozkod is empty.
                    xmlyaz.WriteElementString("AUXIL_CODE", Fatozkod)
                    xmlyaz.WriteElementString("INVOICE_NUMBER", Trim(GridView1.GetRowCellValue(i, "NO").ToString))
                    xmlyaz.WriteElementString("ARP_CODE", Trim(GridView1.GetRowCellValue(i, "CRKOD").ToString))
                    xmlyaz.WriteElementString("INVOICED", "0")
                    xmlyaz.WriteElementString("TOTAL_EXPENSES", "0")
                    xmlyaz.WriteElementString("TOTAL_VAT", "0")
                    xmlyaz.WriteElementString("TOTAL_NET", "0")
                    If odmplnflag = "1" And Trim(GridView1.GetRowCellValue(i, "ODPLN").ToString) <> "" Then xmlyaz.WriteElementString("PAYMENT_CODE", Trim(GridView1.GetRowCellValue(i, "ODPLN").ToString))
                    xmlyaz.WriteElementString("CREATED_BY", "1")
                    xmlyaz.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    xmlyaz.WriteElementString("HOUR_CREATED", Hour(Now))
                    xmlyaz.WriteElementString("MIN_CREATED", Minute(Now))
                    xmlyaz.WriteElementString("SEC_CREATED", Second(Now))
                    xmlyaz.WriteElementString("ORIG_NUMBER", Trim(GridView1.GetRowCellValue(i, "IRSNO").ToString))
                    If satelflag = "1" And Trim(GridView1.GetRowCellValue(i, "SATICI").ToString) <> "" Then xmlyaz.WriteElementString("SALESMANCODE", Trim(GridView1.GetRowCellValue(i, "SATICI").ToString))
                    xmlyaz.WriteEndElement()
                    xmlyaz.WriteEndElement()
                    xmlyaz.WriteStartElement("TRANSACTIONS")
                    ' Line rows are matched where FATREF equals this grid row's REF, placed in
                    ' single quotes in the filter expression. An invoice with no matching rows
                    ' gets an empty TRANSACTIONS element.
                    Dim dizi() As DataRow = faturasatir.Select("FATREF = '" & Trim(GridView1.GetRowCellValue(i, "REF").ToString & "'"))
                    For Each sth As DataRow In dizi
                        xmlyaz.WriteStartElement("TRANSACTION")
                        ' Line types are remapped: empty becomes "0", "16" becomes "6" and "17"
                        ' becomes "7". Any other value passes through unchanged, so "2" stays "2".
                        If sth("TYPE").ToString = "" Then
                            xmlyaz.WriteElementString("TYPE", "0")
                        ElseIf sth("TYPE").ToString = "16" Then
                            xmlyaz.WriteElementString("TYPE", "6")
                        ElseIf sth("TYPE").ToString = "17" Then
                            xmlyaz.WriteElementString("TYPE", "7")
                        Else
                            xmlyaz.WriteElementString("TYPE", sth("TYPE").ToString)
                        End If
                        xmlyaz.WriteElementString("MASTER_CODE", sth("TXTURUNKOD").ToString)
                        If ambarflag = "1" Then
                            If sth("TXTDEPOKOD").ToString <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", sth("TXTDEPOKOD").ToString)
                                xmlyaz.WriteElementString("SOURCECOSTGRP", sth("TXTDEPOKOD").ToString)
                            End If
                        Else
                            If Fatambar <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", Fatambar)
                                xmlyaz.WriteElementString("SOURCECOSTGRP", Fatambar)
                            End If
                        End If
                        ' Quantity, price and discount rate pass through CVn, while the VAT rate
                        ' is written from the row as stored.
                        xmlyaz.WriteElementString("QUANTITY", CVn(sth("DBLMIKTAR").ToString))
                        xmlyaz.WriteElementString("PRICE", CVn(sth("DBLBIRIMFIYAT").ToString))
                        xmlyaz.WriteElementString("TOTAL", "0")
                        xmlyaz.WriteElementString("DISCOUNT_RATE", CVn(sth("DISCOUNT_RATE").ToString))
                        xmlyaz.WriteElementString("COST_DISTR", "0")
                        xmlyaz.WriteElementString("DISCOUNT_DISTR", "0")
                        xmlyaz.WriteElementString("UNIT_CODE", sth("TXTURUNBIRIM").ToString)
                        xmlyaz.WriteElementString("VAT_RATE", sth("DBLKDVORANI").ToString)
                        xmlyaz.WriteElementString("VAT_AMOUNT", "0")
                        xmlyaz.WriteElementString("VAT_BASE", "0")
                        xmlyaz.WriteElementString("BILLED", "1")
                        ' The test uses the source TYPE "17", which was already written as "7"
                        ' above, so only those lines are flagged COMPOSITE.
                        If sth("TYPE").ToString = "17" Then
                            xmlyaz.WriteElementString("COMPOSITE", "1")
                        End If
                        xmlyaz.WriteElementString("RET_COST_TYPE", "1")
                        xmlyaz.WriteElementString("TOTAL_NET", "0")
                        xmlyaz.WriteElementString("DETAILS", "")
                        xmlyaz.WriteElementString("EDT_CURR", "1")
                        xmlyaz.WriteEndElement()
                    Next
                    xmlyaz.WriteEndElement()
                    ' OP_STATUS and the e-invoice fields follow TRANSACTIONS but still sit inside
                    ' INVOICE, which is closed after them.
                    If Trim(GridView1.GetRowCellValue(i, "ISLEM").ToString) <> "" Then xmlyaz.WriteElementString("OP_STATUS", Trim(GridView1.GetRowCellValue(i, "ISLEM").ToString))
                    ' Only EFAT values "1" and "2" mark an e-invoice, and that same value is
                    ' copied into PROFILE_ID. Any other value writes none of these three elements.
                    If Trim(GridView1.GetRowCellValue(i, "EFAT").ToString) = "1" Or Trim(GridView1.GetRowCellValue(i, "EFAT").ToString) = "2" Then
                        xmlyaz.WriteElementString("EINVOICE", "1")
                        xmlyaz.WriteElementString("EDURATION_TYPE", "0")
                        xmlyaz.WriteElementString("PROFILE_ID", Trim(GridView1.GetRowCellValue(i, "EFAT").ToString))
                    End If
                    xmlyaz.WriteEndElement()
                End If
            Next
            ' Closes the root element opened from the first row's type, before the document is
            ' ended and the file closed.
            xmlyaz.WriteEndElement()
            xmlyaz.WriteEndDocument()
            xmlyaz.Close()
            progresKapat()
            DevExpress.XtraEditors.XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam")
        Catch ex As Exception
            ' The writer may be Nothing if the constructor itself failed. A file left after a
            ' later failure holds only what was written up to that point.
            If xmlyaz IsNot Nothing Then xmlyaz.Close()
            progresKapat()
            DevExpress.XtraEditors.XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the parameter dialog modally and disposes it. Continues only if the dialog reported
    ''' success through ralvilorfaturaparametretamam and an XML path was set.
    ''' </summary>
    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        ralvilorfaturaparametreform.ShowDialog()
        ralvilorfaturaparametreform.Dispose()
        If ralvilorfaturaparametretamam = False Then Exit Sub
        If faturaxmlyolu = "" Then Exit Sub
        ' Clearing the flag first keeps a cancel from an earlier run from stopping the new one at
        ' its first checked row.
        yuklemeiptal = False
        progresformu.yer = "ralvilorfaturayukle"
        progresAc()
    End Sub
End Class
