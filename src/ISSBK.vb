''' <summary>
''' Converts one service damage invoice XML element into a SOLRETOR.Transfer.INVOICE. Header fields,
''' the customer party, the totals and one transaction per invoice line are copied straight from the
''' XML. Labour, parts and campaign discounts are then read from header notes through GetValue and
''' added as chained percentage discounts. GetValue turns any missing or unreadable note into zero,
''' so an absent discount adds no discount line. NOTES1 to NOTES4 end up holding only the insurance
''' text, split into 50-character pieces.
''' </summary>
Public Class ISSBK

    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim result As New SOLRETOR.Transfer.INVOICE
        Dim issuedate As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issuetime As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value
        result.Columns.Modul = "Servis Hasar Faturası"         'Modul_faturası_modül_tipleri
        result.TYPE = SOLRETOR.Transfer.InvoiceType.SERVIS
        result.NUMBER = SOLRETORHelper.ClearBrackets(element, "[Fatura Matbu No]")
        ' If the printed invoice number note yields an empty string, the order number note is used
        ' instead.
        If result.NUMBER = "" Then
            result.NUMBER = SOLRETORHelper.ClearBrackets(element, "[Sipariş No]")
        End If
        result.DATE = Date.ParseExact(issuedate, "yyyy-MM-dd", Nothing)
        result.TIME = Date.ParseExact(issuetime, "HHmmss", Nothing)
        ' INVOICEID is optional; when it is absent, DOC_NUMBER keeps whatever default the INVOICE
        ' object has.
        If element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID") IsNot Nothing Then result.DOC_NUMBER = element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID").Value
        ' The customer comes from the second party block (index 1). With fewer than two blocks,
        ' ElementAtOrDefault returns Nothing and the next member access throws.
        result.ARP_CODE = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Elements("_-ISISTR_-EF_PARTYID").ElementAtOrDefault(0).Element("VALUE").Value
        result.ARP_NAME = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Element("PARTYNAME").Value
        result.TOTAL_DISCOUNTS = 0
        ' Amounts arrive with a dot as decimal separator and are rewritten with a comma before
        ' assignment.
        result.TOTAL_VAT = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ",")
        result.TOTAL_NET = element.Element("_-ISISTR_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ",")
        For Each e In element.Descendants("_-ISISTR_-EF_INVOICELINE")
            Dim tr As New SOLRETOR.Transfer.TRANSACTION()
            ' Only lines whose buyer item id is exactly "İŞÇİLİK" become MALZEMESIZ; every other
            ' line becomes MALHIZMET.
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
        ' Each percentage is taken on the base left after the earlier discounts, so the three
        ' chain. With labour 600 and parts 400 (base 1000), a labour discount of 100 gives 10%,
        ' parts 90 gives 90*100/900 = 10%, and campaign 81 gives 81*100/810 = 10%. Double division
        ' does not throw, so a zero base gives Infinity or NaN.
        Dim indirim1 As Double = (iscilikindirimi * 100) / kdroncesi
        Dim parcaindirimi As Double = GetValue(element, "Parça İndirimi")
        Dim indirim2 As Double = (parcaindirimi * 100) / (kdroncesi - iscilikindirimi)
        Dim tuzelticari11 As Double = GetValue(element, "TUZELTICARI11")
        ' A nonzero TUZELTICARI11 note replaces the campaign discount note entirely.
        Dim kampanyaindirimi As Double = If(tuzelticari11 = 0, GetValue(element, "Kampanya İndirimi"), tuzelticari11)
        Dim indirim3 As Double = (kampanyaindirimi * 100) / (kdroncesi - iscilikindirimi - parcaindirimi)

        ' Discount lines are added only for nonzero amounts, in labour, parts, campaign order,
        ' each with a line code read from settings.
        If iscilikindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.IscilikIndirimi), "İŞÇİLİK İNDİRİMİ", indirim1, iscilikindirimi, True)
        If parcaindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.ParcaIndirimi), "PARÇA İNDİRİMİ", indirim2, parcaindirimi, True)
        If kampanyaindirimi <> 0 Then SOLRETOR.Transfer.TransactionCreator.AddDiscount(result, DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.KampanyaIndirimi), "KAMPANYA İNDİRİMİ", indirim3, kampanyaindirimi, True)

        Dim ext1 As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim ext2 As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim ext3 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        result.NOTES1 = ext1 & " - " & ext2
        result.NOTES2 = ext3

        result.NOTES3 = "İşçilik Toplamı: " & iscilik.ToString
        result.NOTES4 = "Parça Toplamı: " & parca.ToString

        Dim aciklama As String() = SOLRETORHelper.SplitAs50Chars(SOLRETORHelper.ClearBrackets(element, "Sigorta Bilgileri"))
        ' SplitAs50Chars must return at least four parts. These assignments replace the plate,
        ' kilometre, work-order and totals notes set above.
        result.NOTES1 = aciklama(0)
        result.NOTES2 = aciklama(1)
        result.NOTES3 = aciklama(2)
        result.NOTES4 = aciklama(3)

        Return result
    End Function

    Private Shared Function GetValue(root As XElement, name As String) As Double
        Dim val As Double
        Try
            ' The first match wins, and the test is a substring match, so any note whose text
            ' merely contains name qualifies. No match makes First throw.
            Dim element = root.Descendants("_-ISISTR_-EF_HEADERNOTE").Where(Function(x) x.Element("VALUE").Value.Contains(name)).First()
            ' A note "[Parça Toplamı] 1234.50#" becomes "1234,50" after the tag and '#' are
            ' removed and the dot is swapped. The implicit conversion to Double then reads it
            ' using the current culture.
            val = element.Element("VALUE").Value.Replace("[" & name & "] ", "").Replace("#", "").Replace(".", ",")
        Catch ex As Exception
            val = 0
        End Try

        Return val
    End Function

End Class
