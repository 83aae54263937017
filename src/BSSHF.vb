' Converts one service-sale e-invoice XML element into a sales INVOICE with a single MALHIZMET
' transaction. The first two header notes supply the line code and description, and the first tax
' subtotal supplies quantity, price, rate and VAT. Selected header notes are also copied into the
' invoice notes. No lookup is guarded, so a missing element or note throws.
Imports System.Xml.Linq
Imports SOLRETOR.Transfer

Public Class BSSHF
    Public shared Function Convert(element As XElement) As INVOICE
        Dim logoinvoice As New INVOICE()
        Dim datestr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUEDATE").Value
        Dim hourstr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUETIME").Value

        logoinvoice.Columns("Modul") = "Satış Hizmet Faturası"
        logoinvoice.TYPE = InvoiceType.SATIS
        ' The number is the second child of the second document reference, with both positions
        ' taken by index.
        logoinvoice.NUMBER = element.Elements("_-FO_-EF_DOCUMENTREFERENC")(1).Elements()(1).Value
        logoinvoice.DATE = DateTime.ParseExact(datestr, "yyyyMMdd", Nothing)
        logoinvoice.TIME = DateTime.ParseExact(hourstr, "HH:mm", Nothing)
        logoinvoice.DOC_NUMBER = element.Element("_-FO_-EF_REFERENCE").Element("DOCUMENT_UNIQUE_KEY").Value
        logoinvoice.ARP_CODE = element.Elements("_-FO_-EF_PARTY")(1).Element("_-FO_-EF_PARTYID").Element("VALUE").Value
        logoinvoice.AUXIL_CODE = element.Element("_-FO_-EF_REFERENCE").Element("DOCUMENT_MODUL_CODE").Value
        logoinvoice.ARP_NAME = element.Elements("_-FO_-EF_PARTY")(1).Element("PARTYNAME").Value
        logoinvoice.AUXIL_CODE = element.Element("_-FO_-EF_REFERENCE").Element("DOCUMENT_MODUL_CODE").Value
        logoinvoice.TOTAL_DISCOUNTS = 0
        logoinvoice.TOTAL_VAT = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ","))
        logoinvoice.TOTAL_NET = CDbl(element.Element("_-FO_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ","))
        logoinvoice.NOTES1 = "Sistem Fatura No: " + element.Element("_-FO_-EF_REFERENCE").Elements()(1).Value
        logoinvoice.NOTES2 = "Fatura Tipi: " + SOLRETORHelper.Substring(element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Value.Contains("[Fatura Tipi]")).Value)
        ' NOTES3 receives the helper's result for the "[RS Müşterisi]" notes without a prefix,
        ' unlike NOTES1 and NOTES2.
        logoinvoice.NOTES3 = SOLRETORHelper.Substring(element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Value.Contains("[RS Müşterisi]")).Value)

        Dim transaction As New TRANSACTION()
        transaction.TYPE = TransactionType.MALHIZMET
        ' Keeps the text after "] " in the first header note, e.g. "[Label] ABCDEFGH123" gives
        ' "ABCDEFGH123". Its last seven characters, here "EFGH123", become the master code, and a
        ' value shorter than seven characters throws.
        Dim kod As String = element.Elements("_-FO_-EF_HEADERNOTE")(0).Element("VALUE").Value.Split(New String() {"] "}, StringSplitOptions.None)(1)
        transaction.MASTER_CODE = kod.Substring(kod.Length - 7)

        transaction.MASTER_DEF = element.Elements("_-FO_-EF_HEADERNOTE")(1).Element("VALUE").Value.Split(New String() {"] "}, StringSplitOptions.None)(1)
        transaction.QUANTITY = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("CALCULATIONSEQUENCENUMERIC").Value.Replace(".", ","))
        transaction.UNIT_CODE = "ADET"
        transaction.PRICE = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("TAXABLEAMOUNT").Value.Replace(".", ","))
        transaction.VAT_RATE = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("PERCENT").Value.Replace(".", ","))
        ' The total repeats the taxable amount used as the price, so it is not multiplied by
        ' quantity.
        transaction.TOTAL = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("TAXABLEAMOUNT").Value.Replace(".", ","))
        ' The invoice and its only line both take the payable amount as net.
        transaction.TOTAL_NET = CDbl(element.Element("_-FO_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ","))
        transaction.VAT_AMOUNT = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("TAXAMOUNT").Value.Replace(".", ","))

        logoinvoice.TRANSACTIONS.Add(transaction)

        Return logoinvoice
    End Function
End Class
