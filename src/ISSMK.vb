''' <summary>
''' Converts a service invoice XML element into a SOLRETOR.Transfer.INVOICE. The module label is
''' chosen from the document's module code, and the invoice number is taken from the header note
''' named by the ISSMK_INVOICE_NUMBER setting. Header, party, totals and per-line transactions are
''' mapped as in ISSBK. Discounts are read through GetValue and added as chained percentages.
''' Convert reads, and on first use writes, the shared settings store. Unlike ISSBK, plate,
''' kilometre, work-order and labour and parts totals remain in NOTES1 to NOTES4.
''' </summary>
Public Class ISSMK

    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim result As New SOLRETOR.Transfer.INVOICE
        Dim issued As String = element.Element("_-ISISTR_-EF_REFERENCE").Element("DOCUMENT_MODUL_CODE").Value
        ' Module codes other than the four listed leave Modul untouched by this method.
        Select Case issued
            Case "ISSMK"
                result.Columns.Modul = "Servis Satış Faturası"         'Modul_faturası_modül_tipleri
            Case "ISYPF"
                result.Columns.Modul = "Yedek Parça Faturası"         'Modul_faturası_modül_tipleri
            Case "ISSYY"
                result.Columns.Modul = "Yol Yardım Faturası"         'Modul_faturası_modül_tipleri
            Case "ISPDI"
                result.Columns.Modul = "PDI Faturası"         'Modul_faturası_modül_tipleri
        End Select
        Dim issuedate As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issuetime As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value

        result.TYPE = SOLRETOR.Transfer.InvoiceType.SERVIS
        Dim invoiceNumberSelection = DRAVIRIOAyarlar.Read("ISSMK_INVOICE_NUMBER")
        ' An empty setting is seeded with "Sipariş No" and read back. The next line still guards
        ' against an empty read-back.
        If invoiceNumberSelection = "" Then
            DRAVIRIOAyarlar.Write("ISSMK_INVOICE_NUMBER", "Sipariş No")
            invoiceNumberSelection = DRAVIRIOAyarlar.Read("ISSMK_INVOICE_NUMBER")
        End If
        invoiceNumberSelection = If(invoiceNumberSelection = "", "Sipariş No", invoiceNumberSelection)
        Try
            ' Picks the first direct child whose first child's text contains the bracketed label,
            ' then takes its fourth space-separated token. For example, "[Fatura Matbu No] 12345"
            ' splits into "[Fatura", "Matbu", "No]", "12345", giving "12345".
            result.NUMBER = element.Elements.First(Function(x) x.Elements.ElementAtOrDefault(0).Value.Contains("[" & invoiceNumberSelection & "]")).Elements.ElementAtOrDefault(0).Value.Split(" ")(3)
        Catch ex As Exception
            result.NUMBER = element.Element("_-ISISTR_-EF_REFERENCE").Element("DOCUMENT_UNIQUE_KEY").Value
        End Try
        result.DATE = Date.ParseExact(issuedate, "yyyy-MM-dd", Nothing)
        result.TIME = Date.ParseExact(issuetime, "HHmmss", Nothing)
        If element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID") IsNot Nothing Then result.DOC_NUMBER = element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID").Value
        ' The customer is read from the second party block, as in ISSBK.
        result.ARP_CODE = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Elements("_-ISISTR_-EF_PARTYID").ElementAtOrDefault(0).Element("VALUE").Value
        result.ARP_NAME = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Element("PARTYNAME").Value
        result.TOTAL_DISCOUNTS = 0
        result.TOTAL_VAT = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ",")
        result.TOTAL_NET = element.Element("_-ISISTR_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ",")
        ' Lines with buyer item id "İŞÇİLİK" become MALZEMESIZ and all others MALHIZMET. Unit is
        ' fixed to "ADET", and dot decimals are rewritten with commas.
        For Each e In element.Descendants("_-ISISTR_-EF_INVOICELINE")
            Dim tr As New SOLRETOR.Transfer.TRANSACTION()
            If e.Element("BUYERSITEMIDENTIFICATION").Value = "İŞÇİLİK" Then
                tr.TYPE = SOLRETOR.Transfer.TransactionType.MALZEMESIZ
            Else
                tr.TYPE = SOLRETOR.Transfer.TransactionType.MALHIZMET
            End If
            tr.MASTER_CODE = e.<NAME>.Value
            tr.MASTER_DEF = e.<SELLERSITEMIDENTIFICATION>.Value
            tr.QUANTITY = e.Element("INVOICEDQUANTITY").Value.Replace(".", ",")
            tr.UNIT_CODE = "ADET"
            tr.PRICE = e.Element("PRICEAMOUNT").Value.Replace(".", ",")
            tr.TOTAL = e.Element("LINEEXTENSIONAMOUNT").Value.Replace(".", ",")
            tr.VAT_RATE = e.Element("_-ISISTR_-EF_TAXTOTAL_LINE").Element("_-ISISTR_-EF_TAXSUBTOTAL_LINE").Element("PERCENT").Value.Replace(".", ",")
            tr.VAT_AMOUNT = e.Element("_-ISISTR_-EF_TAXTOTAL_LINE").Element("_-ISISTR_-EF_TAXSUBTOTAL_LINE").Element("TAXAMOUNT").Value.Replace(".", ",")
            tr.TOTAL_NET = tr.TOTAL + tr.VAT_AMOUNT
            result.TRANSACTIONS.Add(tr)
        Next

        Dim iscilik As Double = GetValue(element, "İşçilik Toplamı")
        Dim parca As Double = GetValue(element, "Parça Toplamı")
        Dim kdroncesi As Double = iscilik + parca
        Dim iscilikindirimi As Double = GetValue(element, "İşçilik İndirimi")
        ' The chained base shrinks by each earlier discount. With labour 700 and parts 300 (base
        ' 1000), a labour discount of 50 gives 5% and parts 95 gives 95*100/950 = 10%. A zero base
        ' yields Infinity or NaN rather than an exception.
        Dim indirim1 As Double = (iscilikindirimi * 100) / kdroncesi
        Dim parcaindirimi As Double = GetValue(element, "Parça İndirimi")
        Dim indirim2 As Double = (parcaindirimi * 100) / (kdroncesi - iscilikindirimi)
        Dim tuzelticari11 As Double = GetValue(element, "TUZELTICARI11")
        ' A nonzero TUZELTICARI11 note takes precedence over the campaign discount note.
        Dim kampanyaindirimi As Double = If(tuzelticari11 = 0, GetValue(element, "Kampanya İndirimi"), tuzelticari11)
        Dim indirim3 As Double = (kampanyaindirimi * 100) / (kdroncesi - iscilikindirimi - parcaindirimi)

        ' Only nonzero discounts produce a line, added in labour, parts, campaign order with codes
        ' read from settings.
        If iscilikindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.IscilikIndirimi), "İŞÇİLİK İNDİRİMİ", indirim1, iscilikindirimi, True)
        If parcaindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.ParcaIndirimi), "PARÇA İNDİRİMİ", indirim2, parcaindirimi, True)
        If kampanyaindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.KampanyaIndirimi), "KAMPANYA İNDİRİMİ", indirim3, kampanyaindirimi, True)

        Dim ext1 As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim ext2 As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim ext3 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        ' These notes are final here, since this converter adds no insurance text over them.
        result.NOTES1 = ext1 & " - " & ext2
        result.NOTES2 = ext3

        result.NOTES3 = "İşçilik Toplamı: " & iscilik.ToString
        result.NOTES4 = "Parça Toplamı: " & parca.ToString

        Return result
    End Function

    Private Shared Function GetValue(root As XElement, name As String) As Double
        Dim val As Double
        Try
            ' Same lookup as ISSBK: first substring match in a header note VALUE; no match throws
            ' and is caught below.
            Dim element = root.Descendants("_-ISISTR_-EF_HEADERNOTE").Where(Function(x) x.Element("VALUE").Value.Contains(name)).First()
            ' "[İşçilik Toplamı] 250.75#" becomes "250,75" and is then converted to Double under
            ' the current culture.
            val = element.Element("VALUE").Value.Replace("[" & name & "] ", "").Replace("#", "").Replace(".", ",")
        Catch ex As Exception
            ' Any failure makes the amount zero, so missing discounts are skipped by the nonzero
            ' checks.
            val = 0
        End Try

        Return val
    End Function

End Class
