''' <summary>
''' Converts a warranty service invoice XML element into a SOLRETOR.Transfer.INVOICE with two
''' summary transactions, labour total and parts total, instead of the individual invoice lines.
''' Both amounts are read from header notes, share the header VAT percentage, and take their item
''' codes from settings. No discounts are added. Missing notes are not caught here, so Convert
''' throws when the order number, labour or parts note is absent.
''' </summary>
Public Class ISTKF

    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim result As New SOLRETOR.Transfer.INVOICE
        Dim issuedate As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issuetime As String = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value
        result.Columns.Modul = "Servis Garanti Faturası"         'Modul_faturası_modül_tipleri
        result.TYPE = SOLRETOR.Transfer.InvoiceType.SERVIS
        ' Takes the third space-separated token: "[Sipariş No] 12345" splits into "[Sipariş",
        ' "No]", "12345". No match, or fewer than three tokens, throws.
        result.NUMBER = element.Elements.First(Function(x) x.Elements.ElementAtOrDefault(0).Value.Contains("[Sipariş No]")).Elements.ElementAtOrDefault(0).Value.Split(" ")(2)
        result.DATE = Date.ParseExact(issuedate, "yyyy-MM-dd", Nothing)
        result.TIME = Date.ParseExact(issuetime, "HHmmss", Nothing)
        If element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID") IsNot Nothing Then result.DOC_NUMBER = element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID").Value
        result.ARP_CODE = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Elements("_-ISISTR_-EF_PARTYID").ElementAtOrDefault(0).Element("VALUE").Value
        result.ARP_NAME = element.Elements("_-ISISTR_-EF_PARTY").ElementAtOrDefault(1).Element("PARTYNAME").Value
        result.TOTAL_DISCOUNTS = 0
        result.TOTAL_VAT = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ",")
        result.TOTAL_NET = element.Element("_-ISISTR_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ",")
        ' The single header VAT percentage is converted to Double from its raw text, without the
        ' dot-to-comma rewrite used for the amounts, and applies to both summary lines.
        Dim vat As Double = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("PERCENT").Value

        ' First throws when no header note contains the text, since there is no zero fallback as
        ' in GetValue.
        Dim iscilikElement = element.Descendants("_-ISISTR_-EF_HEADERNOTE").Where(Function(x) x.Element("VALUE").Value.Contains("İşçilik Toplamı")).First()
        Dim parcaElement = element.Descendants("_-ISISTR_-EF_HEADERNOTE").Where(Function(x) x.Element("VALUE").Value.Contains("Parça Toplamı")).First()

        Dim iscilikTr As New SOLRETOR.Transfer.TRANSACTION()
        iscilikTr.TYPE = SOLRETOR.Transfer.TransactionType.MALZEMESIZ
        iscilikTr.MASTER_CODE = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.IscilikKodu)
        iscilikTr.MASTER_DEF = "İŞÇİLİK TOPLAMI"
        iscilikTr.QUANTITY = 1
        iscilikTr.UNIT_CODE = "ADET"
        ' The tag and '#' are stripped and the dot is swapped, so "[İşçilik Toplamı] 1000.00#"
        ' becomes "1000,00".
        iscilikTr.PRICE = iscilikElement.Element("VALUE").Value.Replace("[İşçilik Toplamı] ", "").Replace("#", "").Replace(".", ",")
        iscilikTr.TOTAL = iscilikTr.PRICE
        iscilikTr.VAT_RATE = vat
        ' VAT is derived rather than read: a total of 1000 at rate 20 gives 1000*20/100 = 200 VAT
        ' and a net of 1200.
        iscilikTr.VAT_AMOUNT = iscilikTr.TOTAL * iscilikTr.VAT_RATE / 100
        iscilikTr.TOTAL_NET = iscilikTr.TOTAL + iscilikTr.VAT_AMOUNT
        result.TRANSACTIONS.Add(iscilikTr)

        Dim parcaTr As New SOLRETOR.Transfer.TRANSACTION()
        ' The parts line is also MALZEMESIZ, like the labour line, so both summaries carry no
        ' material.
        parcaTr.TYPE = SOLRETOR.Transfer.TransactionType.MALZEMESIZ
        parcaTr.MASTER_CODE = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.ParcaKodu)
        parcaTr.MASTER_DEF = "PARÇA TOPLAMI"
        parcaTr.QUANTITY = 1
        parcaTr.UNIT_CODE = "ADET"
        parcaTr.PRICE = parcaElement.Element("VALUE").Value.Replace("[Parça Toplamı] ", "").Replace("#", "").Replace(".", ",")
        parcaTr.TOTAL = parcaTr.PRICE
        parcaTr.VAT_RATE = vat
        parcaTr.VAT_AMOUNT = parcaTr.TOTAL * parcaTr.VAT_RATE / 100
        parcaTr.TOTAL_NET = parcaTr.TOTAL + parcaTr.VAT_AMOUNT
        result.TRANSACTIONS.Add(parcaTr)

        ' The notes follow the same plate, kilometre and work-order layout as ISSMK.
        Dim ext1 As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim ext2 As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim ext3 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        result.NOTES1 = ext1 & " - " & ext2
        result.NOTES2 = ext3

        Return result
    End Function

End Class
