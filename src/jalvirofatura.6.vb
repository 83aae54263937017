' Writes the grid rows whose SEC cell is "1" to an indented XML file at xmladi, one INVOICE
' element per row. Each INVOICE holds a DISPATCHES/DISPATCH block and a TRANSACTIONS block built
' from the faturasatir rows whose FATREF equals the grid row's REF. The root element is picked
' once, from the TUR of grid row 0. Lines with a negative unit price or quantity are written
' unsigned, and their amounts are gathered in guncellemetablo together with the TUR "2" lines that
' follow them, then written as one TYPE 2 line. The button handler collects parameters and opens
' the progress form, resetting yuklemeiptal, which the export loop checks to stop early.
Imports DevExpress.XtraEditors

Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Everything sits in one Try, so any exception closes the progress display and shows the error
    ''' text; the Finally block closes the writer on every exit, including the early Exit Sub on
    ''' cancel, which leaves only the invoices written so far in the file.
    ''' </summary>
    Sub logoxmlkaydet()
        Dim yaz As System.Xml.XmlTextWriter = Nothing
        Try
            ' Set to 1 after a transaction line with a negative price or quantity is written;
            ' while it stays 1, following TUR "2" lines are collected instead of written, and any
            ' written line resets it to 0.
            Dim guncellemevar As Integer = 0
            Dim adettutari As Double = 0
            Dim birimtutari As Double = 0
            ' ID "1000" marks amounts taken from negative lines (GENTUTAR), any other ID is a
            ' collected TUR "2" line (TUTAR); the columns are untyped, so the ID filters below
            ' compare strings.
            Dim guncellemetablo As New DataTable, sorgu As DataRow
            Dim guncellenecektutar As Double = 0, yanstutar As Double = 0
            guncellemetablo.Rows.Clear()
            guncellemetablo.Columns.Clear()
            guncellemetablo.Columns.Add("ID")
            guncellemetablo.Columns.Add("TUTAR")
            guncellemetablo.Columns.Add("GENTUTAR")
            ' Encoding.Default is the machine's ANSI code page, and WriteStartDocument(True) adds
            ' standalone="yes" to the declaration.
            yaz = New System.Xml.XmlTextWriter(xmladi, System.Text.Encoding.Default)
            yaz.WriteStartDocument(True)
            yaz.Formatting = Xml.Formatting.Indented
            yaz.Indentation = 2
            ' Codes are wrapped in dashes so Contains matches whole codes only: "-1-" is not found
            ' in the sales list even though it holds 10 and 14, and only row 0's TUR decides the
            ' root, so every invoice goes under that one root.
            Dim satisfaturalari As String = "-2-3-7-8-9-10-14-"
            Dim alisfaturalari As String = "-1-4-5-6-13-26-"
            If satisfaturalari.Contains("-" + GridView1.GetRowCellValue(0, "TUR").ToString + "-") = True Then
                yaz.WriteStartElement("SALES_INVOICES")
            End If
            If alisfaturalari.Contains("-" + GridView1.GetRowCellValue(0, "TUR").ToString + "-") = True Then
                yaz.WriteStartElement("PURCHASE_INVOICES")
            End If
            progresTex("Xml Dosyası Hazırlanıyor...")
            ' The maximum is the last row index, matching the kntr values passed to progresValue.
            progresMax(GridView1.DataRowCount - 1)
            For kntr As Integer = 0 To GridView1.DataRowCount - 1
                If GridView1.GetRowCellValue(kntr, "SEC").ToString = "1" Then
                    ' Lets pending UI messages run, so the progress display repaints and
                    ' yuklemeiptal can change while the loop is running; the cancel check follows
                    ' immediately.
                    Application.DoEvents()
                    progresValue(kntr)
                    If yuklemeiptal = True Then
                        progresKapat()
                        Exit Sub
                    End If
                    yaz.WriteStartElement("INVOICE")
                    yaz.WriteAttributeString("DBOP", "INS")
                    yaz.WriteElementString("TYPE", GridView1.GetRowCellValue(kntr, "TUR").ToString)
                    yaz.WriteElementString("NUMBER", GridView1.GetRowCellValue(kntr, "NO").ToString)
                    ' With fattakip "1" the invoice number doubles as the tracking number;
                    ' otherwise the fixed Fatdokizno is used, and nothing is written when it is
                    ' empty.
                    If fattakip = "1" Then
                        yaz.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(kntr, "NO").ToString)
                    Else
                        If Fatdokizno <> "" Then
                            yaz.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If
                    End If
                    yaz.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(kntr, "TARIH").ToString))
                    yaz.WriteElementString("DOC_DATE", tarihduzelt(GridView1.GetRowCellValue(kntr, "BNOTARIH").ToString))
                    ' TIME is derived by saathesaplama from the same normalised TARIH used for
                    ' DATE.
                    yaz.WriteElementString("TIME", saathesaplama(tarihduzelt(GridView1.GetRowCellValue(kntr, "TARIH").ToString)))
                    If Fatozkod <> "" Then
                        yaz.WriteElementString("AUXIL_CODE", Fatozkod)
                    End If
                    If FatyetKod <> "" Then
                        yaz.WriteElementString("AUTH_CODE", FatyetKod)
                    End If
                    If GridView1.GetRowCellValue(kntr, "BNO").ToString <> "" Then
                        yaz.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(kntr, "BNO").ToString)
                    End If
                    yaz.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(kntr, "CRKOD").ToString)
                    If GridView1.GetRowCellValue(kntr, "SEVKCARINO").ToString <> "" Then
                        yaz.WriteElementString("ARP_CODE_SHPM", GridView1.GetRowCellValue(kntr, "SEVKCARINO").ToString)
                    End If
                    If GridView1.GetRowCellValue(kntr, "SEVKHESAPKOD").ToString <> "" Then
                        yaz.WriteElementString("SHIPLOC_CODE", GridView1.GetRowCellValue(kntr, "SEVKHESAPKOD").ToString)
                    End If

                    ' ambarflag "1" takes the warehouse per grid row, otherwise the single
                    ' Fatambar value is used; the same code fills both warehouse and cost group.
                    If ambarflag = "1" Then
                        If GridView1.GetRowCellValue(kntr, "AMBAR").ToString <> "" Then
                            yaz.WriteElementString("SOURCE_WH", GridView1.GetRowCellValue(kntr, "AMBAR").ToString)
                            yaz.WriteElementString("SOURCE_COST_GRP", GridView1.GetRowCellValue(kntr, "AMBAR").ToString)
                        End If
                    Else
                        If Fatambar <> "" Then
                            yaz.WriteElementString("SOURCE_WH", Fatambar)
                            yaz.WriteElementString("SOURCE_COST_GRP", Fatambar)
                        End If
                    End If

                    ' All header totals are written as literal zero.
                    yaz.WriteElementString("POST_FLAGS", postvalue)
                    yaz.WriteElementString("VAT_RATE", "0")
                    yaz.WriteElementString("ADD_DISCOUNTS", "0")
                    yaz.WriteElementString("TOTAL_DISCOUNTS", "0")
                    yaz.WriteElementString("TOTAL_DISCOUNTED", "0")
                    yaz.WriteElementString("TOTAL_VAT", "0")
                    yaz.WriteElementString("TOTAL_GROSS", "0")
                    yaz.WriteElementString("TOTAL_NET", "0")
                    yaz.WriteElementString("NOTES1", GridView1.GetRowCellValue(kntr, "NOTES1").ToString)

                    If odmplnflag = "1" And GridView1.GetRowCellValue(kntr, "ODPLN").ToString <> "" Then
                        yaz.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(kntr, "ODPLN").ToString)
                    End If
                    ' Same pattern as the warehouse: isyeriflag "1" takes the per-row ISYERI,
                    ' otherwise the fixed Fatisyeri.
                    If isyeriflag = "1" Then
                        If GridView1.GetRowCellValue(kntr, "ISYERI").ToString <> "" Then
                            yaz.WriteElementString("DIVISION", GridView1.GetRowCellValue(kntr, "ISYERI").ToString)
                        End If
                    Else
                        If Fatisyeri <> "" Then
                            yaz.WriteElementString("DIVISION", Fatisyeri)
                        End If
                    End If
                    yaz.WriteElementString("CREATED_BY", "1")
                    ' The invoice header uses Now.Date while the dispatch below passes Now; both
                    ' go through tarihduzelt.
                    yaz.WriteElementString("DATE_CREATED", tarihduzelt(Now.Date))

                    ' Hour, Minute and Second each read Now separately and return integers that
                    ' are written as text.
                    yaz.WriteElementString("HOUR_CREATED", Hour(Now))
                    yaz.WriteElementString("MIN_CREATED", Minute(Now))
                    yaz.WriteElementString("SEC_CREATED", Second(Now))

                    yaz.WriteElementString("CURRSEL_TOTALS", "1")
                    If ticislmflag = "1" And GridView1.GetRowCellValue(kntr, "TICISLGRP").ToString <> "" Then
                        yaz.WriteElementString("TRADING_GRP", GridView1.GetRowCellValue(kntr, "TICISLGRP").ToString)
                    End If
                    If satelflag = "1" And GridView1.GetRowCellValue(kntr, "SATICI").ToString <> "" Then
                        yaz.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(kntr, "SATICI").ToString)
                    End If
                    ' The dispatch carries IRSNO as its number and ORIG_NUMBER; its two start
                    ' elements are closed by the two WriteEndElement calls after the salesman
                    ' code.
                    yaz.WriteStartElement("DISPATCHES")
                    yaz.WriteStartElement("DISPATCH")
                    yaz.WriteElementString("TYPE", GridView1.GetRowCellValue(kntr, "TUR").ToString)
                    yaz.WriteElementString("NUMBER", GridView1.GetRowCellValue(kntr, "IRSNO").ToString)
                    If fattakip = "1" Then
                        yaz.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(kntr, "NO").ToString)
                    Else
                        If Fatdokizno <> "" Then
                            yaz.WriteElementString("DOC_TRACK_NR", Fatdokizno)
                        End If
                    End If
                    yaz.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(kntr, "TARIH").ToString))
                    yaz.WriteElementString("TIME", saathesaplama(tarihduzelt(GridView1.GetRowCellValue(kntr, "TARIH").ToString)))
                    ' Unlike the invoice header, AUXIL_CODE is written here even when Fatozkod is
                    ' empty.
                    yaz.WriteElementString("AUXIL_CODE", Fatozkod)
                    yaz.WriteElementString("INVOICE_NUMBER", GridView1.GetRowCellValue(kntr, "NO").ToString)
                    yaz.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(kntr, "CRKOD").ToString)
                    yaz.WriteElementString("INVOICED", "0")
                    yaz.WriteElementString("TOTAL_EXPENSES", "0")
                    yaz.WriteElementString("TOTAL_VAT", "0")
                    yaz.WriteElementString("TOTAL_NET", "0")
                    If odmplnflag = "1" And GridView1.GetRowCellValue(kntr, "ODPLN").ToString <> "" Then
                        yaz.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(kntr, "ODPLN").ToString)
                    End If
                    yaz.WriteElementString("CREATED_BY", "1")
                    yaz.WriteElementString("DATE_CREATED", tarihduzelt(Now))

                    yaz.WriteElementString("HOUR_CREATED", Hour(Now))
                    yaz.WriteElementString("MIN_CREATED", Minute(Now))
                    yaz.WriteElementString("SEC_CREATED", Second(Now))
                    yaz.WriteElementString("ORIG_NUMBER", GridView1.GetRowCellValue(kntr, "IRSNO").ToString)
                    If satelflag = "1" And GridView1.GetRowCellValue(kntr, "SATICI").ToString <> "" Then
                        yaz.WriteElementString("SALESMANCODE", GridView1.GetRowCellValue(kntr, "SATICI").ToString)
                    End If

                    yaz.WriteEndElement()
                    yaz.WriteEndElement()

                    yaz.WriteStartElement("TRANSACTIONS")
                    ' Lines belong to the invoice through FATREF matching the grid row's REF, and
                    ' are processed in the order Select returns them.
                    Dim sorgular() As DataRow = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(kntr, "REF").ToString & "'")
                    For Each sorgu In sorgular
                        adettutari = 0
                        birimtutari = 0
                        ' TUR "2" lines get no unit price and TUR "2" or "5" lines get no
                        ' quantity; the string-to-Double conversion falls back to 0 when the cell
                        ' does not convert, so such lines never count as negative.
                        If sorgu.Item("TUR").ToString <> "2" Then
                            Try
                                birimtutari = sorgu.Item("BIRIMFIYAT").ToString
                            Catch
                                birimtutari = 0
                            End Try
                        End If
                        If sorgu.Item("TUR").ToString <> "2" And sorgu.Item("TUR").ToString <> "5" Then
                            Try
                                adettutari = sorgu.Item("MIKTAR").ToString
                            Catch
                                adettutari = 0
                            End Try
                        End If
                        ' A TUR "2" line right after a negative line is stored with its TUTAR and
                        ' not written as a transaction; its amount is added to the TYPE 2 line
                        ' after the loop.
                        If guncellemevar = 1 And sorgu.Item("TUR").ToString = "2" Then
                            Dim sorgusatir As DataRow
                            sorgusatir = guncellemetablo.NewRow
                            sorgusatir.Item("ID") = guncellemetablo.Rows.Count + 1
                            sorgusatir.Item("TUTAR") = CNv(sorgu.Item("TUTAR").ToString)
                            sorgusatir.Item("GENTUTAR") = "0"
                            guncellemetablo.Rows.Add(sorgusatir)
                            'işlem yazılmayacak
                        Else
                            guncellemevar = 0
                            yaz.WriteStartElement("TRANSACTION")
                            ' TYPE mapping in order: empty TUR gives 0, 16 gives 6, 17 gives 7, a
                            ' negative price or quantity gives 1, and anything else keeps TUR; for
                            ' example TUR "0" with MIKTAR "-3" gives TYPE 1.
                            If sorgu.Item("TUR").ToString = "" Then
                                yaz.WriteElementString("TYPE", "0")
                            ElseIf sorgu.Item("TUR").ToString = "16" Then
                                yaz.WriteElementString("TYPE", "6")
                            ElseIf sorgu.Item("TUR").ToString = "17" Then
                                yaz.WriteElementString("TYPE", "7")
                            ElseIf Math.Sign(birimtutari) = -1 Then
                                yaz.WriteElementString("TYPE", "1")
                            ElseIf Math.Sign(adettutari) = -1 Then
                                yaz.WriteElementString("TYPE", "1")
                            Else
                                yaz.WriteElementString("TYPE", sorgu.Item("TUR").ToString)
                            End If
                            yaz.WriteElementString("MASTER_CODE", sorgu.Item("URUNKODU").ToString)
                            ' Line warehouse follows the same flag as the header, taking the
                            ' line's own AMBAR when ambarflag is "1".
                            If ambarflag = "1" Then
                                If sorgu.Item("AMBAR").ToString <> "" Then
                                    yaz.WriteElementString("SOURCEINDEX", sorgu.Item("AMBAR").ToString)
                                    yaz.WriteElementString("SOURCECOSTGRP", sorgu.Item("AMBAR").ToString)
                                End If
                            Else
                                If Fatambar <> "" Then
                                    yaz.WriteElementString("SOURCEINDEX", Fatambar)
                                    yaz.WriteElementString("SOURCECOSTGRP", Fatambar)
                                End If
                            End If
                            ' A negative line turns guncellemevar on and stores the unsigned FIYAT
                            ' under ID 1000; Replace strips every minus sign, so MIKTAR "-3" is
                            ' written as QUANTITY "3".
                            If Math.Sign(birimtutari) = -1 Or Math.Sign(adettutari) = -1 Then
                                guncellemevar = 1
                                Dim sorgusatir As DataRow
                                sorgusatir = guncellemetablo.NewRow
                                sorgusatir.Item("ID") = "1000"
                                sorgusatir.Item("TUTAR") = "0"
                                sorgusatir.Item("GENTUTAR") = CNv(Replace(sorgu.Item("FIYAT").ToString, "-", ""))
                                guncellemetablo.Rows.Add(sorgusatir)
                                yaz.WriteElementString("QUANTITY", Replace(sorgu.Item("MIKTAR").ToString, "-", ""))
                                yaz.WriteElementString("PRICE", Replace(sorgu.Item("BIRIMFIYAT").ToString, "-", ""))
                            Else
                                yaz.WriteElementString("QUANTITY", sorgu.Item("MIKTAR").ToString)
                                yaz.WriteElementString("PRICE", sorgu.Item("BIRIMFIYAT").ToString)
                            End If
                            yaz.WriteElementString("TOTAL", "0")
                            yaz.WriteElementString("DISCOUNT_RATE", sorgu.Item("ORAN").ToString) 'oran
                            yaz.WriteElementString("COST_DISTR", "0")
                            yaz.WriteElementString("DISCOUNT_DISTR", "0")
                            yaz.WriteElementString("UNIT_CODE", sorgu.Item("BIRIM").ToString)
                            yaz.WriteElementString("VAT_RATE", sorgu.Item("KDV").ToString)
                            yaz.WriteElementString("VAT_AMOUNT", "0")
                            yaz.WriteElementString("VAT_BASE", "0")
                            yaz.WriteElementString("BILLED", "1")
                            ' Only TUR "17" lines, already mapped to TYPE 7, are flagged as
                            ' composite.
                            If sorgu.Item("TUR").ToString = "17" Then
                                yaz.WriteElementString("COMPOSITE", "1")
                            End If
                            yaz.WriteElementString("RET_COST_TYPE", "1")
                            yaz.WriteElementString("TOTAL_NET", "0")
                            yaz.WriteElementString("DETAILS", "")
                            yaz.WriteElementString("EDT_CURR", "1")
                            yaz.WriteEndElement()
                        End If
                    Next
                    ' The collected amount is the GENTUTAR values of ID 1000 rows plus each other
                    ' row's TUTAR after CRound to two places; for example GENTUTAR 150 plus a
                    ' TUTAR of 20.46 after rounding gives 170.46.
                    guncellenecektutar = 0
                    yanstutar = 0
                    Dim sorgu1() As DataRow = guncellemetablo.Select("ID = '" & "1000" & "'")
                    For Each sorgu In sorgu1
                        ' The string cell is converted to Double implicitly because the other
                        ' operand is Double.
                        guncellenecektutar = guncellenecektutar + sorgu.Item("GENTUTAR").ToString
                    Next
                    Dim sorgu2() As DataRow = guncellemetablo.Select("ID <> '" & "1000" & "'")
                    For Each sorgu In sorgu2
                        yanstutar = CRound(sorgu.Item("TUTAR").ToString, 2)
                        guncellenecektutar = guncellenecektutar + yanstutar
                    Next
                    ' Only a positive total produces the extra TYPE 2 line, with an empty
                    ' MASTER_CODE and the total formatted by CVn; zero or negative totals add
                    ' nothing.
                    If Math.Sign(guncellenecektutar) = 1 Then
                        yaz.WriteStartElement("TRANSACTION")
                        yaz.WriteElementString("TYPE", "2")
                        yaz.WriteElementString("MASTER_CODE", "")
                        yaz.WriteElementString("DETAIL_LEVEL", "1")
                        yaz.WriteElementString("DISCEXP_CALC", "1")
                        yaz.WriteElementString("TOTAL", CVn(guncellenecektutar))
                        yaz.WriteEndElement()
                    End If

                    ' Cleared per invoice so collected amounts never reach the next invoice,
                    ' though guncellemevar itself is not reset here.
                    guncellemetablo.Rows.Clear()

                    ' Closes TRANSACTIONS; OP_STATUS and the e-invoice fields are still written
                    ' inside the INVOICE element.
                    yaz.WriteEndElement()
                    If GridView1.GetRowCellValue(kntr, "ISLEM").ToString <> "" Then
                        yaz.WriteElementString("OP_STATUS", GridView1.GetRowCellValue(kntr, "ISLEM").ToString)
                    End If
                    ' EFAT values "1" and "2" both mark an e-invoice, and the same value is
                    ' written as PROFILE_ID.
                    If GridView1.GetRowCellValue(kntr, "EFAT").ToString = "1" Or GridView1.GetRowCellValue(kntr, "EFAT").ToString = "2" Then
                        yaz.WriteElementString("EINVOICE", "1")
                        yaz.WriteElementString("EDURATION_TYPE", "0")
                        yaz.WriteElementString("PROFILE_ID", GridView1.GetRowCellValue(kntr, "EFAT").ToString)
                    End If

                    ' Closes the INVOICE opened for this grid row.
                    yaz.WriteEndElement()
                End If
            Next
            ' Closes the SALES_INVOICES or PURCHASE_INVOICES root opened before the loop.
            yaz.WriteEndElement()
            yaz.WriteEndDocument()
            yaz.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK)

        Catch
            progresKapat()
            ' Err.Description carries the message of the exception caught here.
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after the success path has already closed the writer too, and also after the
            ' early cancel exit and any error.
            If yaz IsNot Nothing Then
                yaz.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the parameter dialog and stops if it was not confirmed or no XML path was set;
    ''' otherwise it prepares and opens the progress form.
    ''' </summary>
    Private Sub BarLargeButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        jalvirofaturaparametreform.ShowDialog()
        jalvirofaturaparametreform.Dispose()
        If jalvirofaturaparametretamam = False Then
            Exit Sub
        End If
        If faturaxmlyolu = "" Then
            Exit Sub
        End If
        ' Reset before the progress form opens so a cancel from an earlier run does not stop the
        ' new one.
        yuklemeiptal = False
        ' progresformu.yer is set before progresAc so the progress form carries this screen's
        ' value when it opens.
        progresformu.yer = "jalvirofaturayukle"
        progresAc()
    End Sub

End Class
